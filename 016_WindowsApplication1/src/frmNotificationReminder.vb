' A reminder form that shows rows of the ReminderDetails table in a spreadsheet grid, where the
' user can view, add, edit, delete and save them. Each database step has two parallel branches:
' when blnIsMySql is false it uses the SqlClient classes on cnTPIT, otherwise the MySqlClient
' classes on cnTPITMysql, always with the same SQL text. On load the form fills the combo columns
' and then calls LoadReminderDetails to show only reminders that are due, and a first command-line
' argument can switch the form into a read-only pop-up mode. Saving walks the grid row by row
' through UpdateReminderDetails. Deleting uses the range that SelectionChanged last recorded in
' two fields.
Option Explicit On
Imports MySql.Data.MySqlClient
Imports System
Imports System.Data
Imports System.Data.SqlClient
Imports System.Drawing
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.CellType

Public Class frmNotificationReminder

    ''' <summary>
    ''' Row count of the last grid selection, written by sprReminder_SelectionChanged and read by
    ''' btnDelete_Click; zero means nothing is selected.
    ''' </summary>
    Private SelectedRowForDelete As Integer
    ''' <summary>
    ''' First row index of that same selection; btnDelete_Click deletes rows from here onward,
    ''' SelectedRowForDelete rows in all.
    ''' </summary>
    Private StartRowForDeletion As Integer
    Private blnChange As Boolean
    ''' <summary>
    ''' Command object shared by LoadReminderDetails and FillMessageCombo on the SqlClient path;
    ''' each call replaces it with a new command.
    ''' </summary>
    Private dbcmdReminder As SqlCommand
    Private readerReminder As SqlDataReader
    Public Sub New()
        InitializeComponent()
    End Sub

    ''' <summary>
    ''' Builds the assessee-name combo list before the message list, so both columns have their cell
    ''' types before any data arrives, and then loads the due reminders only (False).
    ''' </summary>
    Private Sub frmReminderDetails_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load

        TextBackColor(Me.Panel1)
        StrSql = "SELECT AssesseeName FROM AssesseeInfo order by AssesseeName"
        FillMessageCombo(StrSql, 1)

        StrSql = "Select DISTINCT ReminderMessage FROM ReminderDetails WHERE ReminderMessage IS NOT NULL And ReminderMessage <> ''"
        FillMessageCombo(StrSql, 2)

        LoadReminderDetails(False)
        lblDate.Text = System.DateTime.Now.Date
        ' An argument of 0 gives a compact read-only list that ends the application when nothing
        ' is due. An argument of 1 falls back to showing every reminder when nothing is due. With
        ' no argument the form stays in normal editing mode.
        If My.Application.CommandLineArgs.Count > 0 Then

            If My.Application.CommandLineArgs(0) = 0 Then

                Me.Size = New Point(710, 500)
                ' Trims the spare blank rows so the read-only view shows only the loaded
                ' reminders; column 4 (days before) is then hidden.
                sprReminder_Sheet1.RowCount = sprReminder_Sheet1.NonEmptyRowCount
                sprReminder_Sheet1.Columns(4).Visible = False
                sprReminder.Dock = DockStyle.Fill
                sprReminder.BringToFront()
                sprReminder_Sheet1.OperationMode = FarPoint.Win.Spread.OperationMode.ReadOnly
                If sprReminder_Sheet1.NonEmptyRowCount <= 0 Then
                    Application.Exit()
                    Exit Sub
                End If
            ElseIf My.Application.CommandLineArgs(0) = 1 Then

                If sprReminder_Sheet1.NonEmptyRowCount <= 0 Then
                    LoadReminderDetails(True)
                End If
            End If
        End If

        ' Sends every button on Panel1 through the same leave handling used after a hover, so all
        ' of them start in that look.
        Dim ctl As Control
        For Each ctl In Panel1.Controls
            If TypeOf ctl Is Button Then
                MouseLeaveEvent(ctl)
            End If
        Next

    End Sub

    ''' <summary>
    ''' Fills the grid from ReminderDetails. When blnViewAll is False, a row is skipped only if it
    ''' has a valid date and a non-null day count and the reminder falls outside its window; rows
    ''' with no valid date or a null day count are always shown.
    ''' </summary>
    Public Sub LoadReminderDetails(ByVal blnViewAll As Boolean)
        If Not blnIsMySql Then
            Try

                StrSql = "SELECT * FROM ReminderDetails"
                If cnTPIT.State = ConnectionState.Closed Then cnTPIT.Open()
                dbcmdReminder = New SqlCommand(StrSql, cnTPIT)
                readerReminder = dbcmdReminder.ExecuteReader
                ' Clears only the used cell area and keeps the row count, so the rows added by
                ' earlier loads stay as blank rows.
                sprReminder_Sheet1.ClearRange(0, 0, sprReminder_Sheet1.NonEmptyRowCount, sprReminder_Sheet1.NonEmptyColumnCount, True)
                Dim ctrRow As Integer
                If readerReminder.HasRows Then
                    Do While readerReminder.Read()
                        If Not blnViewAll Then
                            If IsDate(readerReminder("ReminderDate")) Then
                                If Not IsDBNull(readerReminder("DaysBeforToRemind")) Then

                                    ' DateDiff counts the days from today to the reminder date,
                                    ' and the row is kept when that count lies in
                                    ' 0..DaysBeforToRemind. Example: today the 10th, date the
                                    ' 15th, days 7 gives 5, so the row is kept. A date of the 20th
                                    ' gives 10 > 7, so it is skipped. Any past date gives a
                                    ' negative count, so it is skipped.
                                    If (DateDiff(DateInterval.Day, System.DateTime.Now.Date, readerReminder("ReminderDate")) <= readerReminder("DaysBeforToRemind") And DateDiff(DateInterval.Day, System.DateTime.Now.Date, readerReminder("ReminderDate")) >= 0) Then
                                        If ctrRow = 0 Then
                                            If blnViewAll Then
                                                Dim TextMulti As New TextCellType
                                                TextMulti.WordWrap = True
                                                TextMulti.Multiline = True
                                                sprReminder_Sheet1.Columns(1).CellType = TextMulti
                                                sprReminder_Sheet1.Columns(2).CellType = TextMulti
                                                sprReminder_Sheet1.Columns(2).Label = "Message"
                                            End If

                                        End If
                                    Else
                                        Continue Do
                                    End If
                                End If
                            End If
                        End If
                        ' Grows the sheet so that a blank row always follows the filled ones.
                        ' Example: with RowCount 3 and ctrRow 2, RowCount becomes 4.
                        If ctrRow >= sprReminder_Sheet1.RowCount - 1 Then sprReminder_Sheet1.RowCount += 1
                        sprReminder_Sheet1.Cells(ctrRow, 0).Text = readerReminder("ReminderID")
                        sprReminder_Sheet1.Cells(ctrRow, 1).Text = readerReminder("AssesseeName")
                        sprReminder_Sheet1.Cells(ctrRow, 2).Text = readerReminder("ReminderMessage")
                        ' A null ReminderDate is shown as today's date.
                        sprReminder_Sheet1.Cells(ctrRow, 3).Text = IIf(IsDBNull(readerReminder("ReminderDate")), System.DateTime.Now.Date, readerReminder("ReminderDate"))
                        sprReminder_Sheet1.Cells(ctrRow, 4).Text = readerReminder("DaysBeforToRemind")
                        ' Resizes the row to its preferred height so the wrapped text fits.
                        sprReminder_Sheet1.RowHeader.Rows(ctrRow).Height = sprReminder_Sheet1.RowHeader.Rows(ctrRow).GetPreferredHeight
                        ctrRow += 1
                    Loop
                End If
                readerReminder.Close()
                cnTPIT.Close()

            Catch ex As Exception
                MessageBox.Show(Err.Description, "TaxPro IT Reminder", MessageBoxButtons.OK)
                readerReminder.Close()
                cnTPIT.Close()
            End Try
        Else
            ' Declared outside Try so the Catch block can test it for Nothing before closing it.
            Dim readerReminderMysql As MySqlDataReader = Nothing
            Try

                StrSql = "SELECT * FROM ReminderDetails"
                If cnTPITMysql.State = ConnectionState.Closed Then cnTPITMysql.Open()
                Dim dbcmdReminderMysql As New MySqlCommand
                dbcmdReminderMysql = New MySqlCommand(StrSql, cnTPITMysql)
                readerReminderMysql = dbcmdReminderMysql.ExecuteReader
                sprReminder_Sheet1.ClearRange(0, 0, sprReminder_Sheet1.NonEmptyRowCount, sprReminder_Sheet1.NonEmptyColumnCount, True)
                Dim ctrRow As Integer
                If readerReminderMysql.HasRows Then
                    Do While readerReminderMysql.Read()
                        If Not blnViewAll Then
                            If IsDate(readerReminderMysql("ReminderDate")) Then
                                If Not IsDBNull(readerReminderMysql("DaysBeforToRemind")) Then

                                    If (DateDiff(DateInterval.Day, System.DateTime.Now.Date, readerReminderMysql("ReminderDate")) <= readerReminderMysql("DaysBeforToRemind") And DateDiff(DateInterval.Day, System.DateTime.Now.Date, readerReminderMysql("ReminderDate")) >= 0) Then
                                        If ctrRow = 0 Then
                                            If blnViewAll Then
                                                Dim TextMulti As New TextCellType
                                                TextMulti.WordWrap = True
                                                TextMulti.Multiline = True
                                                sprReminder_Sheet1.Columns(1).CellType = TextMulti
                                                sprReminder_Sheet1.Columns(2).CellType = TextMulti
                                                sprReminder_Sheet1.Columns(2).Label = "Message"
                                            End If

                                        End If
                                    Else
                                        Continue Do
                                    End If
                                End If
                            End If
                        End If
                        If ctrRow >= sprReminder_Sheet1.RowCount - 1 Then sprReminder_Sheet1.RowCount += 1
                        sprReminder_Sheet1.Cells(ctrRow, 0).Text = readerReminderMysql("ReminderID")
                        sprReminder_Sheet1.Cells(ctrRow, 1).Text = readerReminderMysql("AssesseeName")
                        sprReminder_Sheet1.Cells(ctrRow, 2).Text = readerReminderMysql("ReminderMessage")
                        sprReminder_Sheet1.Cells(ctrRow, 3).Text = IIf(IsDBNull(readerReminderMysql("ReminderDate")), System.DateTime.Now.Date, readerReminderMysql("ReminderDate"))
                        sprReminder_Sheet1.Cells(ctrRow, 4).Text = readerReminderMysql("DaysBeforToRemind")
                        sprReminder_Sheet1.RowHeader.Rows(ctrRow).Height = sprReminder_Sheet1.RowHeader.Rows(ctrRow).GetPreferredHeight
                        ctrRow += 1
                    Loop
                End If
                readerReminderMysql.Close()
                cnTPITMysql.Close()

            Catch ex As Exception
                MessageBox.Show(Err.Description, "TaxPro IT Reminder", MessageBoxButtons.OK)
                If readerReminderMysql IsNot Nothing Then readerReminderMysql.Close()
                cnTPITMysql.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Writes each grid row back one at a time. A blank ID cell means a new record; otherwise the
    ''' row with that ID is loaded and overwritten. Each table is passed with its query to
    ''' UpdateDataSet, which runs once per row.
    ''' </summary>
    Private Sub UpdateReminderDetails()
        Dim blnNewRow As Boolean
        Dim tblTemp As New DataTable
        Dim drTemp As DataRow
        Dim intMaxRows As Short

        ' Only rows up to the last non-empty row are visited, so the trailing blank rows added by
        ' loading and by Advance are never saved.
        intMaxRows = CShort(sprReminder_Sheet1.NonEmptyRowCount - 1)

        For i As Short = 0 To intMaxRows

            If sprReminder_Sheet1.Cells(i, 0).Text = "" Then
                blnNewRow = True
                ' The ID '-1' is used only to get a result with the table's columns and no rows,
                ' which gives NewRow the right schema.
                StrSql = "Select * FROM ReminderDetails where ReminderID='-1'"
            Else
                'value in col 0 is must.In datasettings ReminderID is autoincrement no
                StrSql = "Select * FROM ReminderDetails WHERE ReminderID=" & Val(sprReminder_Sheet1.Cells(i, 0).Value) & ""
                blnNewRow = False
            End If

            tblTemp = GetTable(StrSql)

            If blnNewRow Then
                drTemp = tblTemp.NewRow
            Else
                ' Requires the ID from the grid to still match a stored record, because the first
                ' row of the result is used directly.
                drTemp = tblTemp.Rows(0)
            End If

            drTemp.Item("AssesseeName") = sprReminder_Sheet1.Cells(i, 1).Text
            drTemp.Item("ReminderMessage") = sprReminder_Sheet1.Cells(i, 2).Text
            ' A blank date is saved as today in dd/MM/yyyy text, and a blank day count is saved as
            ' "0".
            drTemp.Item("ReminderDate") = IIf(sprReminder_Sheet1.Cells(i, 3).Text = "", System.DateTime.Now.Date.ToString("dd/MM/yyyy"), sprReminder_Sheet1.Cells(i, 3).Text)
            drTemp.Item("DaysBeforToRemind") = IIf(sprReminder_Sheet1.Cells(i, 4).Text = "", "0", sprReminder_Sheet1.Cells(i, 4).Text)
            If blnNewRow Then tblTemp.Rows.Add(drTemp)
            UpdateDataSet(StrSql, tblTemp)

        Next
        ' The status label, blnChange and the message are set only after every row was written
        ' without an exception.
        lblMessage.Text = "Data Saved Successfully."
        blnChange = False
        ShowMessage("Data Saved Successfully..")

    End Sub


    ''' <summary>
    ''' Saves first and then rebuilds the message combo from the stored messages before the form
    ''' closes.
    ''' </summary>
    Private Sub btnSave_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnSave.Click
        UpdateReminderDetails()

        StrSql = "Select DISTINCT ReminderMessage FROM ReminderDetails WHERE ReminderMessage IS NOT NULL And ReminderMessage <> ''"
        FillMessageCombo(StrSql, 2)
        Me.Close()
    End Sub

    Private Sub btnViewAll_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnViewAll.Click
        LoadReminderDetails(True)
    End Sub

    Private Sub btnClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' When the user moves forward past a cell (AdvanceNext), a row is appended so entry can go on
    ''' below the current rows.
    ''' </summary>
    Private Sub sprReminder_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprReminder.Advance

        If e.AdvanceNext = True Then
            sprReminder_Sheet1.RowCount += 1
        End If

    End Sub

    ''' <summary>
    ''' Deletes the rows of the last selection from both the database and the grid, after the user
    ''' confirms. Rows with a blank ID exist only in the grid, so they are removed from the grid but
    ''' left out of the SQL.
    ''' </summary>
    Private Sub btnDelete_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles btnDelete.Click
        Try

            If SelectedRowForDelete > 0 Then
                ' A selection with a negative start row is ignored without any message.
                If StartRowForDeletion >= 0 Then

                    If MsgBox("Do you want to delete the selected Row(s)", MsgBoxStyle.YesNo) = MsgBoxResult.Yes Then
                        Dim strID As String
                        ' Builds a comma list of numeric IDs. Example: selected rows 2..4 with IDs
                        ' 7, blank and 9 give "IN(7,9)", and all three grid rows are removed.
                        For intRowCounter As Integer = StartRowForDeletion To StartRowForDeletion + SelectedRowForDelete - 1
                            If sprReminder_Sheet1.Cells(intRowCounter, 0).Text <> "" Then
                                If strID = "" Then
                                    strID = CStr(Val(sprReminder_Sheet1.Cells(intRowCounter, 0).Text))
                                Else
                                    strID = strID & "," & CStr(Val(sprReminder_Sheet1.Cells(intRowCounter, 0).Text))
                                End If
                            End If
                        Next
                        If strID <> "" Then
                            StrSql = "DELETE FROM ReminderDetails WHERE ReminderID IN(" & strID & ")"
                            Call RunSql(StrSql)
                        End If

                        ' Grid rows are removed even when none of them had an ID, so no SQL ran.
                        sprReminder_Sheet1.Rows.Remove(StartRowForDeletion, SelectedRowForDelete)
                    End If
                End If
            Else
                MsgBox("Please select Row(s) to delete.")
            End If

        Catch ex As Exception
            MessageBox.Show(Err.Description, "TaxPro IT Reminder", MessageBoxButtons.OK)
            Exit Sub
        End Try
    End Sub

    Private Sub sprReminder_ComboCloseUp(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprReminder.ComboCloseUp
    End Sub

    ''' <summary>
    ''' Records only the most recent range, so in a multi-range selection only the last range counts
    ''' for deletion.
    ''' </summary>
    Private Sub sprReminder_SelectionChanged(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.SelectionChangedEventArgs) Handles sprReminder.SelectionChanged
        SelectedRowForDelete = e.Range.RowCount
        StartRowForDeletion = e.Range.Row
    End Sub

    'columns: 1-assesse name,2-message,3-date
    Private Sub FillMessageCombo(ByVal strQuery As String, ByVal intCol As Integer)
        ' Holds the first column of every result row, grown by one element per row with ReDim
        ' Preserve.
        Dim strAssesseeName() As String
        Dim i As Integer = 0
        If blnIsMySql = False Then

            If cnTPIT.State = ConnectionState.Closed Then
                cnTPIT.Open()
            End If
            Try

                dbcmdReminder = New SqlCommand(strQuery, cnTPIT)
                Dim readerMessage As SqlDataReader = dbcmdReminder.ExecuteReader
                If readerMessage.HasRows Then
                    Do While readerMessage.Read
                        ReDim Preserve strAssesseeName(i)
                        strAssesseeName(i) = readerMessage(0)
                        i = i + 1
                    Loop
                End If
                readerMessage.Close()
                ' An empty result leaves the column's current cell type as it is and does not
                ' build a combo.
                If i = 0 Then Exit Sub
                Dim PRODUCT As New ComboBoxCellType
                PRODUCT.Items = strAssesseeName
                ' The combo is editable, so users can type values that are not in the list; at
                ' most 15 entries show when it drops down.
                PRODUCT.Editable = True
                PRODUCT.ListWidth = 0
                PRODUCT.MaxDrop = 15
                sprReminder_Sheet1.Columns(intCol).CellType = PRODUCT
            Catch ex As Exception
                MessageBox.Show(Err.Description, "TaxPro IT Reminder", MessageBoxButtons.OK)
                cnTPIT.Close()
            End Try
        Else
            If cnTPITMysql.State = ConnectionState.Closed Then
                cnTPITMysql.Open()
            End If
            Try
                Dim dbcmdMessage As New MySqlCommand
                dbcmdMessage = New MySqlCommand(strQuery, cnTPITMysql)
                Dim readerMessage As MySqlDataReader = dbcmdMessage.ExecuteReader
                If readerMessage.HasRows Then
                    Do While readerMessage.Read
                        ReDim Preserve strAssesseeName(i)
                        strAssesseeName(i) = readerMessage(0)
                        i = i + 1
                    Loop
                End If
                readerMessage.Close()
                If i = 0 Then Exit Sub
                Dim PRODUCT As New ComboBoxCellType
                PRODUCT.Items = strAssesseeName
                PRODUCT.Editable = True
                PRODUCT.ListWidth = 0
                PRODUCT.MaxDrop = 15
                sprReminder_Sheet1.Columns(intCol).CellType = PRODUCT
            Catch ex As Exception
                MessageBox.Show(Err.Description, "TaxPro IT Reminder", MessageBoxButtons.OK)
                cnTPITMysql.Close()
            End Try
        End If
    End Sub

    ''' <summary>
    ''' Each MouseHover and MouseLeave handler below only forwards the button to the shared
    ''' MouseHoverEvent or MouseLeaveEvent routine.
    ''' </summary>
    Private Sub btnClose_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnClose_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnClose.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnDelete_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnDelete_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnDelete.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnSave_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnSave_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnSave.MouseLeave
        MouseLeaveEvent(sender)
    End Sub


    Private Sub btnViewAll_MouseHover(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAll.MouseHover
        MouseHoverEvent(sender)
    End Sub
    Private Sub btnViewAll_MouseLeave(ByVal sender As Object, ByVal e As System.EventArgs) Handles btnViewAll.MouseLeave
        MouseLeaveEvent(sender)
    End Sub
End Class
