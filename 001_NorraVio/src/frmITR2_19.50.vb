' Handles the capital-gains and schedule grids of an income-tax return form: it recomputes the
' derived rows of the long-term and short-term land sheets whenever a cell changes, resizes grids
' when a tab is clicked, copies several deduction DataTables into the IT_TablePrint table, and
' adds rows to entry grids as the user advances. The two land handlers always fill their own
' derived rows, but they call CalculateTotalCG only when blnLoadFormITR is False. Saving first
' deletes matching print rows and then inserts, using either the SQL Server connection cnTPIT or
' the MySQL connection cnTPITMysql as chosen by the shared blnIsMySql flag.
Imports FarPoint.Win
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Recomputes every data column of the long-term land sheet, from column index 4 through the
    ''' last non-empty column. Row 9 is the sum of rows 6 to 8, row 10 is row 4 minus row 9, and row
    ''' 12 is row 10 minus row 11, floored to 0 only when row 11 is positive and larger than row 10.
    ''' Example: row 4 = 1000 and rows 6, 7, 8 = 100, 50, 50 give row 9 = 200 and row 10 = 800. Row
    ''' 11 = 300 then gives row 12 = 500, while row 11 = 900 gives 0.
    ''' </summary>
    Private Sub sprLTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprLTCGLand.Change
        Dim intCol As Int16
        ' With fewer than five non-empty columns the loop body never runs and no derived rows are
        ' written.
        For intCol = 4 To sprLTCGLand_Sheet1.NonEmptyColumnCount - 1
            ' Val reads only the leading numeric part of a cell's text, so blank or non-numeric
            ' text counts as 0 in these sums.
            sprLTCGLand_Sheet1.Cells(9, intCol).Value = (Val(sprLTCGLand_Sheet1.Cells(6, intCol).Value) + Val(sprLTCGLand_Sheet1.Cells(7, intCol).Value) + Val(sprLTCGLand_Sheet1.Cells(8, intCol).Value)) 'Total Deduction
            sprLTCGLand_Sheet1.Cells(10, intCol).Value = Val(sprLTCGLand_Sheet1.Cells(4, intCol).Value) - Val(sprLTCGLand_Sheet1.Cells(9, intCol).Value) 'Total Income
            ' Both comparisons are evaluated because VB's And does not short-circuit. When row 11
            ' is zero or negative the Else branch runs, so a negative row 10 passes through
            ' unchanged and a negative row 11 raises the result.
            If Val(sprLTCGLand_Sheet1.Cells(11, intCol).Value) > 0 And Val(sprLTCGLand_Sheet1.Cells(11, intCol).Value) > Val(sprLTCGLand_Sheet1.Cells(10, intCol).Value) Then
                sprLTCGLand_Sheet1.Cells(12, intCol).Value = 0
            Else
                sprLTCGLand_Sheet1.Cells(12, intCol).Value = Val(sprLTCGLand_Sheet1.Cells(10, intCol).Value) - Val(sprLTCGLand_Sheet1.Cells(11, intCol).Value)
            End If
        Next intCol
        ' While the form is loading, the per-column rows are still refreshed but the overall total
        ' is not recalculated.
        If blnLoadFormITR = True Then Exit Sub
        CalculateTotalCG()
    End Sub
    ''' <summary>
    ''' Uses the same row layout and formulas as the long-term land handler, so a change to one set
    ''' of row indexes has to be made in both.
    ''' </summary>
    Private Sub sprSTCGLand_Change(sender As Object, e As ChangeEventArgs) Handles sprSTCGLand.Change
        Dim intCol As Int16
        For intCol = 4 To sprSTCGLand_Sheet1.NonEmptyColumnCount - 1
            sprSTCGLand_Sheet1.Cells(9, intCol).Value = (Val(sprSTCGLand_Sheet1.Cells(6, intCol).Value) + Val(sprSTCGLand_Sheet1.Cells(7, intCol).Value) + Val(sprSTCGLand_Sheet1.Cells(8, intCol).Value)) 'Total deduction
            sprSTCGLand_Sheet1.Cells(10, intCol).Value = Val(sprSTCGLand_Sheet1.Cells(4, intCol).Value) - Val(sprSTCGLand_Sheet1.Cells(9, intCol).Value) 'Total Income
            ' A positive row 11 larger than row 10 clamps row 12 to 0. Otherwise the plain
            ' difference is stored, even when it is negative.
            If Val(sprSTCGLand_Sheet1.Cells(11, intCol).Value) > 0 And Val(sprSTCGLand_Sheet1.Cells(11, intCol).Value) > Val(sprSTCGLand_Sheet1.Cells(10, intCol).Value) Then
                sprSTCGLand_Sheet1.Cells(12, intCol).Value = 0
            Else
                sprSTCGLand_Sheet1.Cells(12, intCol).Value = Val(sprSTCGLand_Sheet1.Cells(10, intCol).Value) - Val(sprSTCGLand_Sheet1.Cells(11, intCol).Value)
            End If
        Next intCol
        ' The load-time guard is the same as in the long-term handler, which keeps
        ' CalculateTotalCG from running once per cell while the sheets are filled.
        If blnLoadFormITR = True Then Exit Sub
        CalculateTotalCG()
    End Sub
    Private Sub TabControl1_Click(sender As Object, e As EventArgs) Handles TabControl1.Click
        ' SelectedIndex is an Integer and is narrowed to the Int16 parameter. Widths are
        ' recalculated only on a tab click, not when the form is resized.
        SetSpreadWidth(TabControl1.SelectedIndex())
    End Sub
    ''' <summary>
    ''' Maps a tab index to the grids hosted on that page and sets each grid 50 pixels narrower than
    ''' the page, leaving a margin. The tab indexes do not match the page control numbers: for
    ''' example, index 15 resizes grids on TabPage12 and index 20 resizes the grid on TabPage22.
    ''' </summary>
    Private Sub SetSpreadWidth(intSheetNo As Int16)
        Select Case intSheetNo
            Case 0
                sprUnlisted.Width = TabPage1.Width - 50
            Case 3
                sprSalary.Width = TabPage4.Width - 50
            ' Both TDS grids share one page, so each takes the full page width less the margin
            ' rather than half of it.
            Case 15
                sprTDS26QB.Width = TabPage12.Width - 50
                sprTDS16A.Width = TabPage12.Width - 50
            ' All ten foreign-asset grids on TabPage18 get the same width, page width minus 50.
            Case 17
                sprSchITR2FAA.Width = TabPage18.Width - 50
                sprSchITR2FA2.Width = TabPage18.Width - 50
                sprSchITR2FA3.Width = TabPage18.Width - 50
                sprSchITR2FA4.Width = TabPage18.Width - 50
                sprITR2SchFAB.Width = TabPage18.Width - 50
                sprITR2SchFAC.Width = TabPage18.Width - 50
                sprITR2SchFAD.Width = TabPage18.Width - 50
                sprITR2SchFAE.Width = TabPage18.Width - 50
                sprITR2SchFAF.Width = TabPage18.Width - 50
                sprITR2SchFAG.Width = TabPage18.Width - 50
            Case 18
                sprImmovableAsset.Width = TabPage19.Width - 50
            Case 19
                sprCG112A.Width = TabPage21.Width - 50
            Case 20
                sprCG115AD.Width = TabPage22.Width - 50
            ' Index 16, and any index not listed, leaves every grid width unchanged.
            Case 16
        End Select
    End Sub
    ''' <summary>
    ''' Rewrites the print rows in two phases. One concatenated Delete removes rows for the current
    ''' assessee number and assessment year with type ITR-3, and then the rows of seven deduction
    ''' DataTables are inserted in the fixed order 2d, 3d, 4e, 5b, 6d, 7e, 9d. No transaction wraps
    ''' these statements, so if an insert throws, the delete and any earlier inserts stay in the
    ''' database.
    ''' </summary>
    Private Sub SaveITRDetails(strSave As String)
        ' strAY is concatenated into the SQL text with each single quote doubled so it stays
        ' inside its string literal. intAssesseeNo is inserted as a bare number.
        strsql = "Delete from IT_TablePrint where AssesseeNo=" & intAssesseeNo.ToString & " and AY='" & Replace(strAY, "'", "''") & "' and ITRType='ITR-3'"
        RunSql(strsql)

        ' Both branches run the same insert with the same six parameters. Only the SQL Server text
        ' brackets the table name, and the two branches use different connection objects.
        If blnIsMySql = False Then
            ' An empty table skips its loop entirely, because the upper bound becomes -1.
            For i As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                ' The shared connection is opened only when it is not already open, and it is left
                ' open after the inserts for later callers.
                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                ' Each value is passed as a string through ToString, so the database converts it
                ' to the column type, and a DBNull field becomes an empty string rather than NULL.
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows(i).Item("Col2").ToString)
                ' ITRType is taken from each row rather than fixed, so only rows whose value is
                ' ITR-3 fall under the delete run at the start of the next save.
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows(i).Item("ITRType").ToString)
                ' One round trip per row, with a fresh command object each time, so the time taken
                ' grows with the total row count of all seven tables.
                cmd.ExecuteNonQuery()
            Next
        Else
            ' MySQL counterpart of the loop above, reading the same 2d table and writing it
            ' through cnTPITMysql.
            For i As Int16 = 0 To dtLTCG_2dDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_2dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_2dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_2dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_2dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_2dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_2dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If

        ' The 3d deduction rows are inserted next, after all 2d rows, with the same per-backend
        ' split.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_3dDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_3dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_3dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_3dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_3dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_3dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_3dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_3dDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_3dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_3dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_3dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_3dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_3dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_3dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
        ' The 4e deduction rows are copied here, with the same column mapping and the same
        ' open-if-closed connection check.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_4eDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_4eDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_4eDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_4eDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_4eDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_4eDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_4eDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_4eDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_4eDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_4eDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_4eDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_4eDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_4eDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_4eDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
        ' The 5b deduction rows follow, so in a given save their rows are inserted after the 4e
        ' rows.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_5bDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_5bDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_5bDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_5bDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_5bDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_5bDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_5bDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_5bDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_5bDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_5bDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_5bDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_5bDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_5bDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_5bDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
        ' The 6d deduction rows are inserted with the same six parameters, each read by column
        ' name from the row.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_6dDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_6dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_6dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_6dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_6dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_6dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_6dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_6dDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_6dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_6dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_6dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_6dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_6dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_6dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
        ' The 7e deduction rows are inserted here. A missing column name in this table would throw
        ' at Item before its insert runs.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_7eDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_7eDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_7eDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_7eDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_7eDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_7eDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_7eDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_7eDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_7eDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_7eDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_7eDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_7eDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_7eDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_7eDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
        ' The 9d deduction rows are the last block, so all earlier tables are already written if
        ' this one fails.
        If blnIsMySql = False Then
            For i As Int16 = 0 To dtLTCG_9dDed.Rows.Count - 1
                strsql = "Insert into [IT_TablePrint] (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPIT.State = System.Data.ConnectionState.Open Then
                Else
                    cnTPIT.Open()
                End If
                Dim cmd As New SqlClient.SqlCommand(strsql, cnTPIT)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_9dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_9dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_9dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_9dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_9dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_9dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        Else
            For i As Int16 = 0 To dtLTCG_9dDed.Rows.Count - 1
                strsql = "Insert into IT_TablePrint (AssesseeNo,AY,Description,Col1,Col2,ITRType) values(@AssesseeNo,@AY,@Description,@Col1,@Col2,@ITRType)"

                If cnTPITMysql.State = ConnectionState.Open Then
                Else
                    cnTPITMysql.Open()
                End If
                Dim cmd As New MySql.Data.MySqlClient.MySqlCommand(strsql, cnTPITMysql)
                cmd.Parameters.AddWithValue("AssesseeNo", dtLTCG_9dDed.Rows(i).Item("AssesseeNo").ToString)
                cmd.Parameters.AddWithValue("AY", dtLTCG_9dDed.Rows(i).Item("AY").ToString)
                cmd.Parameters.AddWithValue("Description", dtLTCG_9dDed.Rows(i).Item("Description").ToString)
                cmd.Parameters.AddWithValue("Col1", dtLTCG_9dDed.Rows(i).Item("Col1").ToString)
                cmd.Parameters.AddWithValue("Col2", dtLTCG_9dDed.Rows(i).Item("Col2").ToString)
                cmd.Parameters.AddWithValue("ITRType", dtLTCG_9dDed.Rows(i).Item("ITRType").ToString)
                cmd.ExecuteNonQuery()
            Next
        End If
    End Sub
    Private Sub sprEIagri_Advance(sender As Object, e As AdvanceEventArgs) Handles sprEIagri.Advance
        ' Adds a blank row when the user moves forward past the last cell, so entry can continue
        ' without a separate add command. Moving backward leaves the row count unchanged.
        If e.AdvanceNext = True Then
            sprEIagri_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprEIagri_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprEIagri.MouseDown
        ' Records this grid in the shared activeSpread field on every mouse press, before any
        ' click or edit handling runs for it.
        activeSpread = sprEIagri
    End Sub
    Private Sub sprEmtDTAA_Advance(sender As Object, e As AdvanceEventArgs) Handles sprEmtDTAA.Advance
        ' Grows the grid by one row on a forward advance, the same pattern as the agricultural
        ' income grid.
        If e.AdvanceNext = True Then
            sprEmtDTAA_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprEmtDTAA_MouseDown(sender As Object, e As System.Windows.Forms.MouseEventArgs) Handles sprEmtDTAA.MouseDown
        ' Marks this grid as the form's active spread as soon as the mouse button is pressed on
        ' it.
        activeSpread = sprEmtDTAA
    End Sub
End Class
