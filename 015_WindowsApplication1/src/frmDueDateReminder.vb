''' <summary>
''' A form for editing due-date reminder rows that are stored in the DueDateReminderdetails table.
''' Its grid has an enable flag in column 0 and eleven text fields in columns 1 to 11. On load it
''' reads the stored rows into the grid. If the table is empty, it imports a default Excel workbook
''' from the Report folder instead, downloading that workbook first when it is missing. Saving
''' deletes every stored row and writes each non-empty grid row back, repeating the form-wide
''' checkbox flags on every row. ShowDueDateNotification reads the stored rows, resolves the
''' placeholder codes in each enabled row into a due date and message, and shows a balloon or
''' message box when that reminder falls due.
''' </summary>
Public Class frmDueDateReminder

    ''' <summary>
    ''' Declared WithEvents and created with the form; ShowDueDateNotification and
    ''' ShowNotificationAsync share this icon to show balloons.
    ''' </summary>
    Private WithEvents notifyIcon As NotifyIcon = New NotifyIcon()
    ''' <summary>
    ''' Set by LoadDefaultData or DownloadFile to the local workbook path, then read by
    ''' ImportExcelData, so one of those must run before the import.
    ''' </summary>
    Private fullFilePath As String
    Private Sub frmDueDateReminder_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        TextBackColor(Me.Panel1)
        TextBackColor(Me.Panel2)
        MouseHoverEvent(btnLoadData)
        MouseHoverEvent(btnSaveSetting)
        MouseHoverEvent(btnclose)
        ' Calls the parameterless Async overload, which returns at its first Await, so this
        ' handler finishes before the grid is filled.
        frmDueDateReminder_Load()
    End Sub

    Private Sub btnSaveSetting_Click(sender As Object, e As EventArgs) Handles btnSaveSetting.Click
        frmDueDateReminder_SaveData()
        ShowMessage("Data Saved Successfully.")
    End Sub

    ''' <summary>
    ''' Rebuilds the whole table from the grid rather than updating rows in place, so the stored ids
    ''' are always renumbered from 1.
    ''' </summary>
    Private Sub frmDueDateReminder_SaveData()
        Dim dt As New DataTable
        ' Removing every stored row first means a row deleted from the grid also disappears from
        ' the table.
        StrSql = "Delete  from DueDateReminderdetails"
        RunSql(StrSql)

        ' After the delete, this select returns no rows but still gives dt the table's columns,
        ' which NewRow needs below.
        StrSql = "Select * from DueDateReminderdetails"
        dt = GetTable(StrSql)
        Dim dr As DataRow
        ' Only rows up to the last non-empty row are saved; each row gets ids i + 1, so three rows
        ' get ids 1, 2 and 3.
        For i As Int16 = 0 To sprfrmDueDateReminder_Sheet1.NonEmptyRowCount - 1
            dr = dt.NewRow
            dr("ReminderId") = i + 1
            dr("NotificationId") = i + 1
            dr("ClientId") = i + 1
            ' The enable checkbox cell becomes 1 when ticked and 0 otherwise.
            dr("IsEnable") = IIf(sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = True, 1, 0)
            dr("Title") = sprfrmDueDateReminder_Sheet1.Cells(i, 1).Text
            dr("Category") = sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text
            dr("Description") = sprfrmDueDateReminder_Sheet1.Cells(i, 3).Text
            dr("AYFY") = sprfrmDueDateReminder_Sheet1.Cells(i, 4).Text
            dr("ReturnFrequency") = sprfrmDueDateReminder_Sheet1.Cells(i, 5).Text
            dr("ReturnPeriod") = sprfrmDueDateReminder_Sheet1.Cells(i, 6).Text
            dr("DueMonth") = sprfrmDueDateReminder_Sheet1.Cells(i, 7).Text
            dr("DueDate") = sprfrmDueDateReminder_Sheet1.Cells(i, 8).Text
            ' Val turns non-numeric text into 0, so a blank lead-days cell is stored as 0 and
            ' never triggers an early reminder.
            dr("ReminderStartBeforeNoOfDays") = Val(sprfrmDueDateReminder_Sheet1.Cells(i, 9).Text)
            ' ReminderDate is filled only when the cell parses as a date; otherwise the column
            ' keeps its default.
            If IsDate(sprfrmDueDateReminder_Sheet1.Cells(i, 10).Text) Then
                dr("ReminderDate") = sprfrmDueDateReminder_Sheet1.Cells(i, 10).Text
            End If
            dr("Message") = sprfrmDueDateReminder_Sheet1.Cells(i, 11).Text
            ' These five flags come from the form's checkboxes, so every row stores the same
            ' values; the load and notify code read them from row 0 only.
            dr("ShowNotificationInMsgBox") = IIf(ChkShowMsgBox.Checked = True, 1, 0)
            dr("ShowNotificationAlert") = IIf(ChkShowAlert.Checked = True, 1, 0)
            dr("ShowITAlert") = IIf(ChkIT.Checked = True, 1, 0)
            dr("ShowTDSAlert") = IIf(ChkTDS.Checked = True, 1, 0)
            dr("ShowGSTAlert") = IIf(ChkGST.Checked = True, 1, 0)
            dt.Rows.Add(dr)
        Next
        ' Passes the same select text together with the filled table to UpdateDataSet.
        UpdateDataSet(StrSql, dt)
        dt.Dispose()
    End Sub

    Private Sub DeleteRow_Click(sender As Object, e As EventArgs) Handles DeleteRow.Click
        DeleteRows(Me.ActiveControl)
    End Sub

    ''' <summary>
    ''' Raised when the user moves past the last cell; moving forward adds a blank row so entry can
    ''' continue.
    ''' </summary>
    Private Sub sprfrmDueDateReminder_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprfrmDueDateReminder.Advance
        If e.AdvanceNext Then
            sprfrmDueDateReminder_Sheet1.RowCount += 1
        End If
    End Sub

    Private Sub sprfrmDueDateReminder_MouseDown(sender As Object, e As MouseEventArgs) Handles sprfrmDueDateReminder.MouseDown
        ' Records this grid in the shared activeSpread when it is clicked.
        activeSpread = sprfrmDueDateReminder
    End Sub

    ''' <summary>
    ''' Sets or clears column 0 on every row up to the last non-empty one, whatever its category.
    ''' </summary>
    Private Sub ChkEnableAll_CheckedChanged(sender As Object, e As EventArgs) Handles ChkEnableAll.CheckedChanged
        For i As Integer = 0 To sprfrmDueDateReminder_Sheet1.NonEmptyRowCount - 1
            If ChkEnableAll.Checked Then
                sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = True
            Else
                sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = False
            End If
        Next
    End Sub

    Private Sub btnLoadData_Click(sender As Object, e As EventArgs) Handles btnLoadData.Click
        ' Asks for confirmation first, because loading replaces the grid contents.
        If ShowDialogMSG("This will clear the existing Data and fill default due Date Data.Do you sure want to load default Data") = DialogResult.Yes Then
            LoadDefaultData()
        End If
    End Sub

    Private Sub LoadDefaultData()
        lblMsg.Visible = True
        ' Setting RowCount to 0 clears the grid, and the next line leaves 10 blank rows; these
        ' remain if the import returns no rows.
        sprfrmDueDateReminder_Sheet1.RowCount = 0
        sprfrmDueDateReminder_Sheet1.RowCount = 10
        Dim filePath As String = System.Windows.Forms.Application.StartupPath + "\Report\DueDate.xlsx"
        ' Uses a workbook that already sits in the Report folder under the startup path; otherwise
        ' DownloadFile sets fullFilePath and saves the file there.
        If System.IO.File.Exists(filePath) Then
            fullFilePath = System.Windows.Forms.Application.StartupPath + "\Report\DueDate.xlsx"
        Else
            Dim fileUrl As String = "https://files.example/Temp/DueDate.xlsx"
            DownloadFile(fileUrl)
        End If
        ImportExcelData(fullFilePath)
        ShowMessage("Data load successfully...")
        lblMsg.Visible = False
        ' Assigning Checked raises CheckedChanged only when the value changes, so the handler is
        ' called directly to tick every row even when the box was already checked.
        ChkEnableAll.Checked = True
        ChkShowAlert.Checked = True
        ChkEnableAll_CheckedChanged(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Builds the target path before downloading and removes any earlier copy. Errors are only
    ''' shown, not rethrown, so LoadDefaultData goes on to the import afterwards.
    ''' </summary>
    Private Sub DownloadFile(fileUrl As String)
        Try
            Dim savePath As String = System.Windows.Forms.Application.StartupPath + "\Report"
            Dim fileName As String = "DueDate.xlsx"
            fullFilePath = System.IO.Path.Combine(savePath, fileName)
            If System.IO.File.Exists(fullFilePath) Then
                System.IO.File.Delete(fullFilePath)
            End If
            Using client As New System.Net.WebClient()
                client.DownloadFile(fileUrl, fullFilePath)
            End Using
        Catch ex As Exception
            ShowErrorMessage("Please check Internet connection: " + ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Reads the first worksheet through Excel interop into a DataTable, then copies that table
    ''' into grid columns 1 to 11 and leaves column 0 for the enable flag.
    ''' </summary>
    Private Sub ImportExcelData(ByVal tempfile As String)
        Dim excelApp As New Microsoft.Office.Interop.Excel.Application()
        Dim workbook As Microsoft.Office.Interop.Excel.Workbook = excelApp.Workbooks.Open(tempfile)
        Dim sheet As Microsoft.Office.Interop.Excel.Worksheet = workbook.Sheets(1)
        Dim table As New DataTable()
        Dim rowCount As Integer = sheet.UsedRange.Rows.Count
        Dim colCount As Integer = sheet.UsedRange.Columns.Count

        table.Columns.Add("Title")
        table.Columns.Add("Category")
        table.Columns.Add("Description")
        table.Columns.Add("AYFY")
        table.Columns.Add("ReturnFrequency")
        table.Columns.Add("ReturnPeriod")
        table.Columns.Add("DueMonth")
        table.Columns.Add("DueDate")
        table.Columns.Add("ReminderBeforeNoOfDays")
        table.Columns.Add("ReminderDate")
        table.Columns.Add("Message")

        ' Starts at row 2 so the header row is skipped; for a used range of 31 rows, this reads 30
        ' reminders.
        For row As Integer = 2 To rowCount
            Dim dataRow As DataRow = table.NewRow()
            dataRow("Title") = CStr(sheet.Cells(row, 1).Value)
            dataRow("Category") = CStr(sheet.Cells(row, 2).Value)
            dataRow("Description") = CStr(sheet.Cells(row, 3).Value)
            dataRow("AYFY") = CStr(sheet.Cells(row, 4).Value)
            dataRow("ReturnFrequency") = CStr(sheet.Cells(row, 5).Value)
            dataRow("ReturnPeriod") = CStr(sheet.Cells(row, 6).Value)
            dataRow("DueMonth") = CStr(sheet.Cells(row, 7).Value)
            dataRow("DueDate") = CStr(sheet.Cells(row, 8).Value)
            dataRow("ReminderBeforeNoOfDays") = CStr(sheet.Cells(row, 9).Value)
            dataRow("ReminderDate") = CStr(sheet.Cells(row, 10).Value)
            dataRow("Message") = CStr(sheet.Cells(row, 11).Value)
            table.Rows.Add(dataRow)
        Next
        ' Closes the workbook without saving, quits Excel and releases both COM objects, so the
        ' copy of Excel opened above does not stay running.
        workbook.Close(False)
        excelApp.Quit()
        System.Runtime.InteropServices.Marshal.ReleaseComObject(excelApp)
        System.Runtime.InteropServices.Marshal.ReleaseComObject(workbook)
        ' The grid is resized to the imported row count only when something was read.
        If table.Rows.Count > 0 Then
            sprfrmDueDateReminder_Sheet1.Rows.Count = table.Rows.Count
            For i As Int16 = 0 To table.Rows.Count - 1
                sprfrmDueDateReminder_Sheet1.Cells(i, 1).Text = table.Rows(i)("Title").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text = table.Rows(i)("Category").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 3).Text = table.Rows(i)("Description").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 4).Text = table.Rows(i)("AYFY").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 5).Text = table.Rows(i)("ReturnFrequency").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 6).Text = table.Rows(i)("ReturnPeriod").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 7).Text = table.Rows(i)("DueMonth").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 8).Text = table.Rows(i)("DueDate").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 9).Text = table.Rows(i)("ReminderBeforeNoOfDays").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 10).Text = table.Rows(i)("ReminderDate").ToString()
                sprfrmDueDateReminder_Sheet1.Cells(i, 11).Text = table.Rows(i)("Message").ToString()
            Next
        End If
    End Sub

    ''' <summary>
    ''' Ticks or clears the enable cell of rows whose category contains "Income Tax"; Contains is
    ''' case-sensitive, and other rows are left alone.
    ''' </summary>
    Private Sub ChkIT_CheckedChanged(sender As Object, e As EventArgs) Handles ChkIT.CheckedChanged
        For i As Int16 = 0 To sprfrmDueDateReminder_Sheet1.NonEmptyRowCount - 1
            If sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text.Contains("Income Tax") Then
                If ChkIT.Checked Then
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = True
                Else
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as the Income Tax handler, but for categories containing "TDS".
    ''' </summary>
    Private Sub ChkTDS_CheckedChanged(sender As Object, e As EventArgs) Handles ChkTDS.CheckedChanged
        For i As Int16 = 0 To sprfrmDueDateReminder_Sheet1.NonEmptyRowCount - 1
            If sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text.Contains("TDS") Then
                If ChkTDS.Checked Then
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = True
                Else
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = False
                End If
            End If
        Next
    End Sub

    ''' <summary>
    ''' Same as the Income Tax handler, but for categories containing "GST".
    ''' </summary>
    Private Sub ChkGST_CheckedChanged(sender As Object, e As EventArgs) Handles ChkGST.CheckedChanged
        For i As Int16 = 0 To sprfrmDueDateReminder_Sheet1.NonEmptyRowCount - 1
            If sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text.Contains("GST") Then
                If ChkGST.Checked Then
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = True
                Else
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Value = False
                End If
            End If
        Next
    End Sub

    Private Sub btnclose_Click(sender As Object, e As EventArgs) Handles btnclose.Click
        Me.Close()
    End Sub

    ''' <summary>
    ''' Fills the grid from the stored rows, or loads the defaults when none exist. Errors are
    ''' logged and reported instead of being thrown.
    ''' </summary>
    Private Async Sub frmDueDateReminder_Load()
        Try
            lblMsg.Visible = True
            ' The awaited delay returns control to the message loop, so the form and lblMsg can
            ' appear before the query runs.
            Await Task.Delay(1000)
            StrSql = "Select * from DueDateReminderdetails"
            Dim dtDueDateReminder As DataTable = GetTable(StrSql)
            If dtDueDateReminder.Rows.Count > 0 Then
                sprfrmDueDateReminder_Sheet1.Rows.Count = dtDueDateReminder.Rows.Count
                For i As Int16 = 0 To dtDueDateReminder.Rows.Count - 1
                    ' A stored 1 becomes True in the enable column; any other value becomes False.
                    sprfrmDueDateReminder_Sheet1.Cells(i, 0).Text = IIf(Val(dtDueDateReminder.Rows(i)("IsEnable").ToString) = 1, True, False)
                    sprfrmDueDateReminder_Sheet1.Cells(i, 1).Text = dtDueDateReminder.Rows(i)("Title").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 2).Text = dtDueDateReminder.Rows(i)("Category").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 3).Text = dtDueDateReminder.Rows(i)("Description").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 4).Text = dtDueDateReminder.Rows(i)("AYFY").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 5).Text = dtDueDateReminder.Rows(i)("ReturnFrequency").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 6).Text = dtDueDateReminder.Rows(i)("ReturnPeriod").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 7).Text = dtDueDateReminder.Rows(i)("DueMonth").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 8).Text = dtDueDateReminder.Rows(i)("DueDate").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 9).Text = dtDueDateReminder.Rows(i)("ReminderStartBeforeNoOfDays").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 10).Text = dtDueDateReminder.Rows(i)("ReminderDate").ToString()
                    sprfrmDueDateReminder_Sheet1.Cells(i, 11).Text = dtDueDateReminder.Rows(i)("Message").ToString()
                Next
                ' The form-wide flags are read from the first row only, since saving writes the
                ' same values on every row.
                If Val(dtDueDateReminder.Rows(0)("ShowNotificationInMsgBox").ToString) = 1 Then
                    ChkShowMsgBox.Checked = True
                Else
                    ChkShowMsgBox.Checked = False
                End If
                If Val(dtDueDateReminder.Rows(0)("ShowNotificationAlert").ToString) = 1 Then
                    ChkShowAlert.Checked = True
                Else
                    ChkShowAlert.Checked = False
                End If
                If Val(dtDueDateReminder.Rows(0)("ShowITAlert").ToString) = 1 Then
                    ' Changing ChkIT, ChkTDS or ChkGST here raises their CheckedChanged handlers,
                    ' which overwrite the enable cells of matching rows that were just loaded.
                    ChkIT.Checked = True
                Else
                    ChkIT.Checked = False
                End If
                If Val(dtDueDateReminder.Rows(0)("ShowTDSAlert").ToString) = 1 Then
                    ChkTDS.Checked = True
                Else
                    ChkTDS.Checked = False
                End If
                If Val(dtDueDateReminder.Rows(0)("ShowGSTAlert").ToString) = 1 Then
                    ChkGST.Checked = True
                Else
                    ChkGST.Checked = False
                End If
            Else
                ' An empty table falls back to the default workbook data.
                LoadDefaultData()
            End If
            lblMsg.Visible = False
        Catch ex As Exception
            ClsError.LogException("frmDueDateReminder - frmDueDateReminder_Load()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Scans every stored reminder after a 3-second delay. For each enabled row it turns the AYFY,
    ''' ReturnPeriod and DueMonth codes into real values, builds the message and due date, and shows
    ''' a notice when the row is due.
    ''' </summary>
    Public Async Sub ShowDueDateNotification()
        Dim CategoryName As String = ""
        Dim ReturnPeriod As String = ""
        Dim DueMonth As String = ""
        Dim AYYear As String = ""
        Dim isEnable As Boolean = False
        Dim ReminderStartBeforeNoOfDays As Double = 0

        Try
            Await Task.Delay(3000)
            StrSql = "Select * from DueDateReminderdetails"
            Dim dtDueDateReminder As DataTable = GetTable(StrSql)
            If dtDueDateReminder.Rows.Count > 0 Then
                notifyIcon.Icon = System.Drawing.SystemIcons.Information
                notifyIcon.Visible = True
                For intRowIndex As Integer = 0 To dtDueDateReminder.Rows.Count - 1
                    If Val(dtDueDateReminder.Rows(intRowIndex)("IsEnable").ToString) = 1 Then
                        CategoryName = dtDueDateReminder.Rows(intRowIndex)("Title").ToString()
                        Dim CatName As String = dtDueDateReminder.Rows(intRowIndex)("Category").ToString()
                        Dim Description As String = dtDueDateReminder.Rows(intRowIndex)("Description").ToString()
                        Dim AYFY As String = dtDueDateReminder.Rows(intRowIndex)("AYFY").ToString()
                        ReminderStartBeforeNoOfDays = Val(dtDueDateReminder.Rows(intRowIndex)("ReminderStartBeforeNoOfDays").ToString())
                        ' Resolves year codes from strAY. For a value like 2024-25, FY gives 2024,
                        ' FY-1 gives 2023-24, FY-2 gives 2022-23 and FY+1 gives 2025-26. Any other
                        ' text is used as stored.
                        Select Case AYFY
                            Case "FY"
                                AYFY = strAY.Substring(0, 4)
                            Case "FY-1"
                                AYFY = $"{Convert.ToInt32(strAY.Substring(0, 4)) - 1}-{Convert.ToInt32(strAY.Substring(5)) - 1}"
                            Case "FY-2"
                                AYFY = $"{Convert.ToInt32(strAY.Substring(0, 4)) - 2}-{Convert.ToInt32(strAY.Substring(5)) - 2}"
                            Case "FY+1"
                                AYFY = $"{Convert.ToInt32(strAY.Substring(0, 4)) + 1}-{Convert.ToInt32(strAY.Substring(5)) + 1}"
                        End Select
                        Dim ReturnFrequency As String = dtDueDateReminder.Rows(intRowIndex)("ReturnFrequency").ToString()
                        ReturnPeriod = dtDueDateReminder.Rows(intRowIndex)("ReturnPeriod").ToString()
                        Select ReturnPeriod
                            Case "M"
                                ReturnPeriod = DateTime.Today.ToString("MMM")
                            Case "M-1"
                                ReturnPeriod = DateTime.Today.AddMonths(-1).ToString("MMM")
                            Case "NA"
                                ReturnPeriod = ""
                            Case Else
                                ReturnPeriod = ReturnPeriod
                        End Select
                        DueMonth = dtDueDateReminder.Rows(intRowIndex)("DueMonth").ToString()
                        ' M is this month and M+1 is next month; in December, M+1 gives Jan, which
                        ' the year rule below then places in the following year.
                        Select Case DueMonth
                            Case "M"
                                DueMonth = DateTime.Today.ToString("MMM")
                            Case "M+1"
                                DueMonth = DateTime.Today.AddMonths(+1).ToString("MMM")
                            Case Else
                                DueMonth = DueMonth
                        End Select
                        ' January to March fall in the second calendar year of strAY. With
                        ' 2024-25, a Jan due month gives 2025, while Jul gives 2024.
                        If DueMonth.ToUpper = "JAN" OrElse DueMonth.ToUpper = "FEB" OrElse DueMonth.ToUpper = "MAR" Then
                            AYYear = CDbl(strAY.Substring(0, 4)) + 1
                        Else
                            AYYear = strAY.Substring(0, 4)
                        End If

                        Dim DueDate = dtDueDateReminder.Rows(intRowIndex)("DueDate").ToString()
                        Dim ToBeShow = dtDueDateReminder.Rows(intRowIndex)("Message").ToString()
                        Dim dateString As String = DueMonth
                        ' Turns the month abbreviation into a two-digit number, for example Jan
                        ' into 01, for use in the message and the date string.
                        Dim parsedMonth As DateTime = DateTime.ParseExact(dateString, "MMM", System.Globalization.CultureInfo.InvariantCulture)
                        DueMonth = parsedMonth.ToString("MM")
                        Dim strMessage As String = ToBeShow
                        ' Fills the message template's placeholders. The literal text yyyy is also
                        ' replaced with the computed year.
                        strMessage = strMessage.Replace("{RF}", ReturnFrequency)
                        strMessage = strMessage.Replace("{DESC}", Description)
                        strMessage = strMessage.Replace("{RP}", ReturnPeriod)
                        strMessage = strMessage.Replace("{AYFY}", AYFY)
                        strMessage = strMessage.Replace("{DD}", DueDate)
                        strMessage = strMessage.Replace("{DM}", DueMonth)
                        strMessage = strMessage.Replace("yyyy", AYYear)

                        ' Builds day/month/year text. A DueDate of 15 with month 01 and year 2025
                        ' gives 15/01/2025, which IsDate and CDate read in the current culture.
                        Dim dddueDate As String = DueDate + "/" + DueMonth + "/" + AYYear
                        Dim DueDate1 As String = ""
                        If IsDate(dddueDate) Then
                            DueDate1 = Format(CDate(dddueDate).ToString("dd/MM/yyyy"), "")
                        End If
                        Dim currentDate As String = CDate(Date.Today.ToString("dd/MM/yyy"))
                        Dim reminderDate As String = ""
                        Dim difference As Integer = 0
                        ' The day difference is counted only when the due date is today or later;
                        ' otherwise it stays 0.
                        If CDate(DueDate1) >= CDate(currentDate) Then
                            difference = DateDiff(DateInterval.Day, CDate(currentDate), CDate(DueDate1))
                        End If
                        ' Both dates are rewritten as dd/MM/yyyy text so the string equality
                        ' checks below compare like with like.
                        DueDate1 = Format(CDate(DueDate1), "dd/MM/yyyy")
                        currentDate = Format(CDate(currentDate), "dd/MM/yyyy")
                        If IsDate(dtDueDateReminder.Rows(intRowIndex)("ReminderDate").ToString) Then
                            reminderDate = Format(CDate(dtDueDateReminder.Rows(intRowIndex)("ReminderDate").ToString), "dd/MM/yyyy")
                        End If
                        ' Past due dates never notify. When a valid reminder date exists, the row
                        ' fires on that date or within the lead days. Otherwise it fires on the
                        ' due date or within the lead days. For example, with a due date ten days
                        ' away and 15 lead days, the row fires.
                        If CDate(DueDate1) >= CDate(currentDate) Then
                            If IsDate(reminderDate) And IsDate(currentDate) Then
                                If reminderDate = currentDate Then
                                    isEnable = True
                                ElseIf ReminderStartBeforeNoOfDays > 0 And difference <= ReminderStartBeforeNoOfDays Then
                                    isEnable = True
                                End If
                            ElseIf IsDate(DueDate1) And IsDate(currentDate) Then
                                If DueDate1 = currentDate Then
                                    isEnable = True
                                ElseIf ReminderStartBeforeNoOfDays > 0 And difference <= ReminderStartBeforeNoOfDays Then
                                    isEnable = True
                                End If
                            End If
                        End If
                        If isEnable Then
                            ' The balloon alert takes precedence; the message box is used only
                            ' when alerts are off and message boxes are on, and both flags come
                            ' from row 0.
                            If Val(dtDueDateReminder.Rows(0)("ShowNotificationAlert").ToString) = 1 Then
                                notifyIcon.Visible = True
                                ' Awaiting the 5-second display makes balloons appear one after
                                ' another, and the icon is hidden only after each has had its
                                ' time.
                                Await ShowNotificationAsync(CategoryName, strMessage)
                            Else
                                If Val(dtDueDateReminder.Rows(0)("ShowNotificationInMsgBox").ToString) = 1 Then
                                    ShowMessage(strMessage)
                                End If
                            End If
                            notifyIcon.Visible = False
                        End If
                    End If
                    ' isEnable is declared outside the loop, so it is reset here to stop one row's
                    ' result from carrying into the next.
                    isEnable = False
                Next
            End If

        Catch ex As Exception
            ClsError.LogException("frmAssesseeIndex - ShowNotification()", ex)
            ClsError.ReportException(ex)
        End Try
    End Sub
    ''' <summary>
    ''' Sets the balloon text and shows it for 5000 ms, then waits the same time so callers that
    ''' await it do not hide the icon or replace the balloon early.
    ''' </summary>
    Public Async Function ShowNotificationAsync(title As String, message As String) As Task
        notifyIcon.BalloonTipTitle = title
        notifyIcon.BalloonTipText = message
        notifyIcon.BalloonTipIcon = ToolTipIcon.Info
        notifyIcon.ShowBalloonTip(5000)
        Await Task.Delay(5000) ' Display duration in milliseconds
    End Function
End Class
