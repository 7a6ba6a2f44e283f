' Lets the user choose which securities, identified by ISIN and fund name, are kept in the
' ISINMaster table, each with a tick column and a fair market value. On load the grid is filled
' from the table with every row ticked, and those ISINs are remembered. If the table is empty, the
' grid is instead bound to a list read from a properties file, and the remembered ISINs are
' re-ticked. Search either hides grid rows or refilters the file list, depending on which source
' is loaded. Save writes through SQL Server or MySQL, as chosen by blnIsMySql, and deletes
' unticked rows that a button click has marked.
Imports System
Imports System.Data
Imports System.Windows.Forms
Imports System.Data.SqlClient

Public Class frmCapitalISIN
    ''' <summary>
    ''' Holds the list read from the properties file; it stays Nothing until that file is loaded,
    ''' and PicPanSearch_Click uses that to decide how to search.
    ''' </summary>
    Dim dtISINMsater As DataTable
    ''' <summary>
    ''' Holds the ISINs read from the database when the form loads; FillTickItem uses them to
    ''' re-tick those rows after the grid is rebuilt from the file.
    ''' </summary>
    Dim lstTickVer As New ArrayList
    Private Sub frmISIN_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Grid columns: 0 is ISIN, 1 is fund name, 2 is the tick value, 3 is FMV.
        TextBackColor(Panel1)
        StrSql = "Select * from ISINmaster order by Fundname asc"
        Dim dtISIN As DataTable = Connect.GetTable(StrSql)
        For intRowCount As Integer = 0 To dtISIN.Rows.Count - 1
            ' Adds a row once the index reaches the last existing row, which keeps one spare empty
            ' row below the data; e.g. with RowCount 2, row 0 fits, and row 1 grows RowCount to 3.
            If Not intRowCount < sprISIN_Sheet1.RowCount - 1 Then
                sprISIN_Sheet1.RowCount += 1
            End If
            sprISIN_Sheet1.Cells(intRowCount, 0).Text = dtISIN.Rows(intRowCount)("ISIN").ToString
            sprISIN_Sheet1.Cells(intRowCount, 1).Text = dtISIN.Rows(intRowCount)("FundName").ToString
            sprISIN_Sheet1.Cells(intRowCount, 3).Text = dtISIN.Rows(intRowCount)("FMV").ToString
            ' Every row already in the table counts as chosen, so its tick starts set.
            sprISIN_Sheet1.Cells(intRowCount, 2).Value = True
            lstTickVer.Add(sprISIN_Sheet1.Cells(intRowCount, 0).Text)
        Next
        ' With nothing saved yet, the grid is filled from the file instead, so the user has
        ' something to tick.
        If sprISIN_Sheet1.NonEmptyRowCount = 0 Then
            btnFillFromFile_Click(Nothing, Nothing)
        End If
    End Sub


    Private Sub btnFillFromFile_Click(sender As Object, e As EventArgs) Handles btnFillFromFile.Click
        ' A fresh table is built on each call, so a later blank search reloads the whole file and
        ' drops any earlier filter.
        dtISINMsater = New DataTable
        sprISIN_Sheet1.RowCount = 0
        With dtISINMsater
            .Columns.Add("ISIN", System.Type.GetType("System.String"))
            .Columns.Add("FundName", System.Type.GetType("System.String"))
        End With
        ' Expects one entry per line as ISIN=FundName in the application folder, read with the
        ' system's default ANSI code page.
        Dim objReader As New System.IO.StreamReader(Application.StartupPath + "\ISIN_LIST.properties", System.Text.Encoding.Default)
        Dim sLine As String = ""
        Do
            sLine = objReader.ReadLine()
            If Not sLine Is Nothing Then
                Dim strArr() As String
                ' Only the first two parts are used, so a fund name containing '=' is cut at that
                ' sign; a line with no '=' throws IndexOutOfRangeException on strArr(1).
                strArr = sLine.Split("="c)
                Dim drMaster As DataRow
                drMaster = dtISINMsater.NewRow
                drMaster("ISIN") = strArr(0)
                drMaster("FundName") = strArr(1)
                dtISINMsater.Rows.Add(drMaster)
            Else
                Exit Do
            End If
        Loop
        objReader.Close()
        sprISIN_Sheet1.DataAutoCellTypes = True
        ' Columns are bound by hand, so columns 2 and 3 (tick and FMV) are left unbound and stay
        ' editable per cell.
        sprISIN_Sheet1.AutoGenerateColumns = False
        sprISIN_Sheet1.DataSource = dtISINMsater
        sprISIN_Sheet1.BindDataColumn(0, "ISIN")
        sprISIN_Sheet1.BindDataColumn(1, "FundName")
        sprISIN_Sheet1.SetColumnWidth(1, 500)
        sprISIN_Sheet1.SetColumnWidth(2, 100)
        ' Binding resets the grid, so ticks for the ISINs loaded from the database must be applied
        ' again afterwards.
        FillTickItem()
        ' Disabled after the first load; a blank search still calls this handler directly.
        btnFillFromFile.Enabled = False
    End Sub

    ''' <summary>
    ''' For each remembered ISIN, ticks the first grid row whose ISIN text matches exactly; ISINs
    ''' not shown in the grid, for example after a filter, are skipped.
    ''' </summary>
    Private Sub FillTickItem()
        For intRow As Integer = 0 To lstTickVer.Count - 1
            For intSheetRow As Integer = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                If sprISIN_Sheet1.Cells(intSheetRow, 0).Text = lstTickVer(intRow).ToString() Then
                    sprISIN_Sheet1.Cells(intSheetRow, 2).Value = True
                    Exit For
                End If
            Next
        Next

    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        ' The SQL Server and MySQL branches follow the same steps and differ only in the command
        ' and connection types.
        If blnIsMySql = False Then
            Dim cnt As String = ""
            StrSql = "Select count(ISIN) From ISINMaster"
            Dim Comm1 As New SqlCommand(StrSql, cnTPIT)
            Dim IntCount As Integer = Comm1.ExecuteScalar
            ' With an empty table, ticked rows are inserted directly with no per-row existence
            ' check, and unticked rows are ignored.
            If IntCount = 0 Then
                For PnlLoop = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                    If sprISIN_Sheet1.Cells(PnlLoop, 2).Value = True Then
                        StrSql = "Insert Into ISINMaster (ISIN,FundName,ISINChecked,FMV)values(@ISIN,@FundName,@ISINChecked,@FMV)"
                        Dim Comm As New SqlCommand(StrSql, cnTPIT)
                        Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                        Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                        ' ISINChecked is always stored as the string "True", since only ticked
                        ' rows reach this point.
                        Comm.Parameters.AddWithValue("ISINChecked", "True")
                        ' Val turns the FMV cell into a Double; blank or non-numeric text gives 0,
                        ' and text like "12abc" gives 12.
                        Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                        Comm.ExecuteNonQuery()
                    End If
                Next
            Else
                For PnlLoop = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                    If sprISIN_Sheet1.Cells(PnlLoop, 2).Value = True Then
                        If cnTPIT.State <> ConnectionState.Open Then
                            cnTPIT.Open()
                        End If
                        StrSql = "Select count(ISIN) From ISINMaster where ISIN =@ISIN "
                        Dim CommCount As New SqlCommand(StrSql, cnTPIT)
                        CommCount.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                        ' A per-ISIN count chooses between update and insert, so a ticked row
                        ' already in the table is updated rather than duplicated.
                        cnt = CommCount.ExecuteScalar
                        If cnt > 0 Then
                            StrSql = "update ISINMaster set Fundname= @FundName,ISINChecked = @ISINChecked,FMV=@FMV where ISIN= @ISIN"
                            Dim Comm As New SqlCommand(StrSql, cnTPIT)
                            Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                            Comm.Parameters.AddWithValue("ISINChecked", "True")
                            Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                            Comm.ExecuteNonQuery()
                        Else
                            StrSql = "Insert Into ISINMaster (ISIN,FundName,ISINChecked,FMV)values(@ISIN,@FundName,@ISINChecked,@FMV)"
                            Dim Comm As New SqlCommand(StrSql, cnTPIT)
                            Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                            Comm.Parameters.AddWithValue("ISINChecked", "True")
                            Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                            Comm.ExecuteNonQuery()
                        End If


                    Else
                        ' The "Y" tag is set by sprISIN_ButtonClicked, so only unticked rows the
                        ' user has clicked are deleted; rows that were never ticked are left
                        ' alone.
                        If sprISIN_Sheet1.Cells(PnlLoop, 2).Tag = "Y" Then
                            StrSql = "Delete from ISINMaster where ISIN = @ISIN"
                            If cnTPIT.State <> ConnectionState.Open Then
                                cnTPIT.Open()
                            End If
                            Dim CommDel As New SqlCommand(StrSql, cnTPIT)
                            CommDel.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            CommDel.ExecuteNonQuery()
                        End If

                    End If

                Next
            End If
            MsgBox("Data Saved Successfully")
        Else
            Dim cnt As String = ""
            StrSql = "Select count(ISIN) From ISINMaster"
            Dim Comm1 As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
            ' Unlike the SQL Server path, this branch opens the MySQL connection before the first
            ' query.
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            Dim IntCount As Integer = Comm1.ExecuteScalar
            If IntCount = 0 Then
                For PnlLoop = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                    If sprISIN_Sheet1.Cells(PnlLoop, 2).Value = True Then
                        StrSql = "Insert Into ISINMaster (ISIN,FundName,ISINChecked,FMV)values(@ISIN,@FundName,@ISINChecked,@FMV)"
                        Dim Comm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                        Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                        Comm.Parameters.AddWithValue("ISINChecked", "True")
                        Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                        Comm.ExecuteNonQuery()
                    End If
                Next
            Else

                For PnlLoop = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                    If sprISIN_Sheet1.Cells(PnlLoop, 2).Value = True Then
                        StrSql = "Select count(ISIN) From ISINMaster where ISIN =@ISIN "
                        Dim CommCount As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                        CommCount.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                        cnt = CommCount.ExecuteScalar
                        If cnt > 0 Then
                            StrSql = "update ISINMaster set Fundname= @FundName,ISINChecked = @ISINChecked,FMV=@FMV where ISIN= @ISIN"
                            Dim Comm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                            Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                            Comm.Parameters.AddWithValue("ISINChecked", "True")
                            Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                            Comm.ExecuteNonQuery()
                        Else
                            StrSql = "Insert Into ISINMaster (ISIN,FundName,ISINChecked,FMV)values(@ISIN,@FundName,@ISINChecked,@FMV)"
                            Dim Comm As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                            Comm.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            Comm.Parameters.AddWithValue("FundName", sprISIN_Sheet1.Cells(PnlLoop, 1).Text)
                            Comm.Parameters.AddWithValue("ISINChecked", "True")
                            Comm.Parameters.AddWithValue("FMV", Val(sprISIN_Sheet1.Cells(PnlLoop, 3).Value))
                            Comm.ExecuteNonQuery()
                        End If


                    Else
                        If sprISIN_Sheet1.Cells(PnlLoop, 2).Tag = "Y" Then
                            StrSql = "Delete from ISINMaster where ISIN = @ISIN"
                            Dim CommDel As New MySql.Data.MySqlClient.MySqlCommand(StrSql, cnTPITMysql)
                            CommDel.Parameters.AddWithValue("ISIN", sprISIN_Sheet1.Cells(PnlLoop, 0).Text)
                            CommDel.ExecuteNonQuery()
                        End If

                    End If

                Next
            End If
            MsgBox("Data Saved Successfully")
        End If


    End Sub

    Private Sub PicPanSearch_Click(sender As Object, e As EventArgs) Handles PicPanSearch.Click

        ' When no file list is loaded, the grid holds database rows, so filtering only hides rows
        ' whose ISIN or fund name lacks the text, ignoring case; nothing is removed.
        If dtISINMsater Is Nothing Then
            For intSheetMaster As Integer = 0 To sprISIN_Sheet1.NonEmptyRowCount - 1
                If UCase(sprISIN_Sheet1.Cells(intSheetMaster, 0).Text).Contains(UCase(txtISINSearch.Text)) Or UCase(sprISIN_Sheet1.Cells(intSheetMaster, 1).Text).Contains(UCase(txtISINSearch.Text)) Then
                    sprISIN_Sheet1.Rows(intSheetMaster).Visible = True
                Else
                    sprISIN_Sheet1.Rows(intSheetMaster).Visible = False
                End If
            Next
        Else
            ' A blank or all-space search restores the full file list, and ticks go back to those
            ' loaded from the database.
            If Trim(txtISINSearch.Text) = "" Then
                btnFillFromFile_Click(Nothing, Nothing)
            Else
                ' Single quotes are doubled so the text stays a valid literal in the
                ' DataTable.Select expression; e.g. ab'c becomes ab''c.
                Dim strSearch As String = Replace(txtISINSearch.Text, "'", "''")
                ' LIKE with % on both sides matches the text anywhere in either column.
                Dim drISIN As DataRow() = dtISINMsater.Select("ISIN like'%" & strSearch & "%' OR FundName like'%" & strSearch & "%'")
                Dim intRowCount As Integer = 0
                sprISIN_Sheet1.RowCount = 0
                sprISIN_Sheet1.RowCount = 2
                For Each dr As DataRow In drISIN
                    If Not intRowCount < sprISIN_Sheet1.RowCount - 1 Then
                        sprISIN_Sheet1.RowCount += 1
                    End If
                    sprISIN_Sheet1.Cells(intRowCount, 0).Text = dr("ISIN").ToString
                    sprISIN_Sheet1.Cells(intRowCount, 1).Text = dr("FundName").ToString
                    intRowCount += 1
                Next
                ' The rebuilt rows carry no ticks, so saved ISINs among the matches are ticked
                ' again here.
                FillTickItem()
            End If

        End If
    End Sub

    Private Sub txtISINSearch_KeyDown(sender As Object, e As KeyEventArgs) Handles txtISINSearch.KeyDown
        If e.KeyCode = Keys.Enter Then
            ' Enter runs the same search as clicking the search image.
            PicPanSearch_Click(Nothing, Nothing)
        End If
    End Sub

    Private Sub sprISIN_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprISIN.ButtonClicked
        ' Marks the row's tick cell as touched by the user; btnSave_Click deletes the row only
        ' when this mark is set and the tick is cleared.
        sprISIN_Sheet1.Cells(e.Row, 2).Tag = "Y"

    End Sub

    Private Sub lnkBSC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkBSC.LinkClicked
        ' Opens the document in the shell through explorer, in a maximized window that takes
        ' focus.
        Shell("explorer https://downloads.example/temp/BSE310118.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub lnkNSC_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkNSC.LinkClicked
        ' Works the same way as lnkBSC_LinkClicked, with a different document.
        Shell("explorer https://downloads.example/temp/NSE310118.pdf", AppWinStyle.MaximizedFocus)
    End Sub

    Private Sub lnkMF_LinkClicked(sender As Object, e As LinkLabelLinkClickedEventArgs) Handles lnkMF.LinkClicked
        ' Works the same way as lnkBSC_LinkClicked, with a different document.
        Shell("explorer https://downloads.example/temp/mfisin.pdf", AppWinStyle.MaximizedFocus)
    End Sub
End Class
