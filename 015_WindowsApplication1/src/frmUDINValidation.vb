' Loads a grid of UDIN records for the current assessment year, adds any audit-report PANs not yet
' listed, and fills a combo box with stored auditor credentials. A button in column 7 then drives
' a Chrome session through the income-tax e-filing portal to the UDIN page and types that row's
' PAN. The Load handler hides Chrome, fills rows from Master, appends missing Form3CDMain records,
' then lists auditors. Picking an auditor copies two dash-separated pieces into the user ID and
' password boxes, which the background worker reads when it logs in. The shared counter
' intvalidate means only the first run logs in and navigates.
Imports MySql.Data.MySqlClient
Imports System.Runtime.InteropServices
Imports WindowsApplication1.BriteRexMain
Public Class frmUDINValidation
    ''' <summary>
    ''' Counts background-worker runs; once it exceeds 1 after the increment, DoWork skips login and
    ''' navigation and reuses the page already open.
    ''' </summary>
    Dim intvalidate As Integer = 0
    ''' <summary>
    ''' One browser driver is created with the form and shared by every DoWork run, so the logged-in
    ''' session carries over between rows.
    ''' </summary>
    Public driver As DriverforAutomation = New DriverforAutomation("Chrome")
    Dim mywindow As Integer
    ''' <summary>
    ''' The process snapshot is taken once, at construction, so Chrome processes started later are
    ''' never hidden or shown by this form.
    ''' </summary>
    Dim processrunning As Process() = System.Diagnostics.Process.GetProcesses()
    ''' <summary>
    ''' Win32 ShowWindow: a command of 0 hides the window and 1 shows it normally.
    ''' </summary>
    Private Declare Auto Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean

    Private Sub frmUDINValidation_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Hides each Chrome main window from the snapshot so the automated browser stays out of
        ' sight until a row button is clicked.
        For Each proc In processrunning
            If proc.ProcessName = "chrome" Then
                mywindow = proc.MainWindowHandle.ToInt32
                ShowWindow(mywindow, 0)
            End If
        Next
        TextBackColor(Me)
        ' For 2019-20, Udin rows are stored with a null Col7; for other years Col7 holds the year
        ' text.
        If strAY = "2019-20" Then
            StrSql = "select * from Master where Description='Udin' and Col7 is Null"
        Else
            StrSql = "select * from Master where Description='Udin' and Col7='" & strAY & "'"
        End If
        Dim DtSearchResultsTable As DataTable
        DtSearchResultsTable = Connect.GetTable(StrSql)
        Dim intDtSearchResultsTableHeight As Integer = 0
        ' Columns 0 to 6 take RowID and Col1 to Col6. The sheet grows so one spare row stays below
        ' the data: with 3 rows and 5 results, the count rises at indexes 2, 3 and 4, ending at 6.
        For intCount As Int16 = 0 To (DtSearchResultsTable.Rows.Count - 1)
            If intCount >= sprUdin_Sheet1.RowCount - 1 Then
                sprUdin_Sheet1.RowCount += 1
            End If
            sprUdin_Sheet1.Cells(intCount, 0).Text = DtSearchResultsTable.Rows(intCount)("RowID").ToString()
            sprUdin_Sheet1.Cells(intCount, 1).Text = DtSearchResultsTable.Rows(intCount)("Col1").ToString()
            sprUdin_Sheet1.Cells(intCount, 2).Text = DtSearchResultsTable.Rows(intCount)("Col2").ToString()
            sprUdin_Sheet1.Cells(intCount, 3).Text = DtSearchResultsTable.Rows(intCount)("Col3").ToString()
            sprUdin_Sheet1.Cells(intCount, 4).Text = DtSearchResultsTable.Rows(intCount)("Col4").ToString()
            sprUdin_Sheet1.Cells(intCount, 5).Text = DtSearchResultsTable.Rows(intCount)("Col5").ToString()
            sprUdin_Sheet1.Cells(intCount, 6).Text = DtSearchResultsTable.Rows(intCount)("Col6").ToString()
            ' Each row is set to its preferred height so wrapped text stays visible.
            intDtSearchResultsTableHeight = sprUdin_Sheet1.Rows(intCount).GetPreferredHeight
            sprUdin_Sheet1.Rows(intCount).Height = intDtSearchResultsTableHeight
        Next
        StrSql = "select PAN,FirstName,MiddleName,LastName,txtCAMembershipNo,txtCAFirstName,txtCAMiddleName,txtCALastName from Form3CDMain where AY='" & strAY & "'"
        DtSearchResultsTable = New DataTable
        DtSearchResultsTable = Connect.GetTable(StrSql)
        Dim blnFound As Boolean
        ' Appends each audit-report record for the year whose trimmed PAN is not already in column
        ' 2. Rows that match are left as loaded from Master.
        For intCount As Int16 = 0 To (DtSearchResultsTable.Rows.Count - 1)
            blnFound = False
            For intField As Int16 = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
                If Trim(sprUdin_Sheet1.Cells(intField, 2).Text) = Trim(DtSearchResultsTable.Rows(intCount)("PAN").ToString) Then
                    blnFound = True
                    Exit For
                End If
            Next
            If blnFound = False Then
                ' New rows go directly after the last non-empty row. Column 0 stays blank because
                ' these records have no Master RowID.
                Dim intRown As Integer = sprUdin_Sheet1.NonEmptyRowCount
                If intRown >= sprUdin_Sheet1.NonEmptyRowCount - 1 Then
                    sprUdin_Sheet1.RowCount += 1
                End If
                ' Name parts are joined with single spaces and then trimmed, so a missing first or
                ' last name leaves no edge space. A missing middle name still leaves a double
                ' space inside.
                sprUdin_Sheet1.Cells(intRown, 1).Text = Trim(Trim(DtSearchResultsTable.Rows(intCount)("FirstName").ToString) & " " & Trim(DtSearchResultsTable.Rows(intCount)("MiddleName").ToString) & " " & Trim(DtSearchResultsTable.Rows(intCount)("LastName").ToString))
                sprUdin_Sheet1.Cells(intRown, 2).Text = Trim(DtSearchResultsTable.Rows(intCount)("PAN").ToString)
                ' Column 3 holds the CA's name and column 4 the membership number.
                sprUdin_Sheet1.Cells(intRown, 3).Text = Trim(DtSearchResultsTable.Rows(intCount)("txtCAFirstName").ToString & " " & DtSearchResultsTable.Rows(intCount)("txtCAMiddleName").ToString & DtSearchResultsTable.Rows(intCount)("txtCALastName").ToString)
                sprUdin_Sheet1.Cells(intRown, 4).Text = Trim(DtSearchResultsTable.Rows(intCount)("txtCAMembershipNo").ToString)
            End If
        Next

        '-- 05-12-2022 For Auditor
        StrSql = "SELECT col13,col14,col15,col17 from Master where Description='Auditor'"
        ' The auditor list comes from SQL Server or MySQL depending on blnIsMySql. Each branch
        ' opens its connection only if it is not already open, and both build identical item text.
        If blnIsMySql = False Then
            If cnTPIT.State = ConnectionState.Open Then

            Else
                cnTPIT.Open()
            End If
            cboAuditorName.Items.Clear()
            Dim CMADtls As New SqlClient.SqlCommand(StrSql, cnTPIT)
            Dim drTPITAuditorDtls As SqlClient.SqlDataReader = CMADtls.ExecuteReader
            If drTPITAuditorDtls.HasRows Then
                While drTPITAuditorDtls.Read
                    ' Items read col17-col13-col14-col15. The selection handler depends on this
                    ' order, taking the second and third pieces as user ID and password.
                    cboAuditorName.Items.Add(drTPITAuditorDtls("col17").ToString & "-" & drTPITAuditorDtls("col13").ToString & "-" & drTPITAuditorDtls("col14").ToString & "-" & drTPITAuditorDtls("col15").ToString)
                End While
            End If
            drTPITAuditorDtls.Close()
        Else
            If cnTPITMysql.State = ConnectionState.Open Then

            Else
                cnTPITMysql.Open()
            End If
            cboAuditorName.Items.Clear()
            Dim CMADtls As New MySqlCommand(StrSql, cnTPITMysql)
            Dim drTPITAuditorDtls As MySqlDataReader = CMADtls.ExecuteReader
            If drTPITAuditorDtls.HasRows = True Then
                While drTPITAuditorDtls.Read
                    cboAuditorName.Items.Add(drTPITAuditorDtls("col17").ToString & "-" & drTPITAuditorDtls("col13").ToString & "-" & drTPITAuditorDtls("col14").ToString & "-" & drTPITAuditorDtls("col15").ToString)
                End While
            End If
            drTPITAuditorDtls.Close()
        End If
    End Sub
    Private Sub cboAuditorName_SelectedIndexChanged(sender As Object, e As EventArgs) Handles cboAuditorName.SelectedIndexChanged
        ' The split is on every dash, so a dash inside col17 shifts which pieces land in each box.
        ' For example, "A-B-C-D" gives ID B and password C.
        If cboAuditorName.Text.Contains("-") Then
            txtCAUserID.Text = cboAuditorName.Text.Split(New Char() {"-"})(1)
            txtCApwd.Text = cboAuditorName.Text.Split(New Char() {"-"})(2)
        End If
    End Sub

    ''' <summary>
    ''' Runs on the worker thread, with the grid row index passed as the argument.
    ''' </summary>
    Private Sub BackgroundWorker1_DoWork(sender As Object, e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        Dim intRow As Integer
        intRow = e.Argument
        intvalidate = intvalidate + 1
        ' Clears the PAN box so the later send-keys replaces its text instead of appending. On the
        ' first run this happens before any navigation.
        driver.PerformScript("document.getElementById('ViewFormListForUDIN_panNo').value = ''")
        If intvalidate > 1 Then
        Else
            driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
            ' strLogin selects one of two login sequences. The second also waits for the English
            ' login URL before clicking the login link.
            If strLogin = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng" Then
                driver.PerformScript("$('#pmgky').dialog('close');")
                ' Fixed one-second pauses give the dialog and button time to react before the next
                ' click.
                System.Threading.Thread.Sleep(1000)
                driver.ClickOnCssClassMul_Link("sec_btn")
                System.Threading.Thread.Sleep(1000)
                driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
                ' Busy-waits until the English login page is loaded. An empty URL ends the run
                ' without entering the PAN.
                While driver.Url <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                End While
                driver.PerformsendKeysById("Login_userName", txtCAUserID.Text)
                driver.PerformsendKeysById("Login_password", txtCApwd.Text)
            Else
                driver.PerformScript("$('#pmgky').dialog('close');")
                System.Threading.Thread.Sleep(1000)
                driver.ClickOnCssClassMul_Link("sec_btn")
                System.Threading.Thread.Sleep(1000)
                While driver.Url <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                End While
                driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")
                While driver.Url <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                End While
                driver.PerformsendKeysById("Login_userName", txtCAUserID.Text)
                driver.PerformsendKeysById("Login_password", txtCApwd.Text)
            End If
            ' Loops until the UDIN page is reached. From the address-skip, login-as or
            ' account-home pages, it opens My Account and follows the UDIN link once per check. On
            ' any other URL it just spins.
            While driver.Url.Contains("vieworUpdateUDIN.html") = False
                While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
                    While driver.CheckForControl("a[class='top']")
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
                While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/LoginAs.html")
                    While driver.CheckForControl("a[class='top']")
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
                While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
                    While driver.CheckForControl("a[class='top']")
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
            End While
        End If
        ' Types the row's PAN from column 2 into the UDIN page and colours that cell green to mark
        ' the row as sent.
        driver.PerformsendKeysById("ViewFormListForUDIN_panNo", sprUdin_Sheet1.Cells(intRow, 2).Text)
        sprUdin_Sheet1.Cells(intRow, 2).BackColor = Color.Green
    End Sub

    Private Sub sprUdin_ButtonClicked(sender As Object, e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUdin.ButtonClicked
        ' Errors are ignored here, so a click while the worker is still busy makes RunWorkerAsync
        ' throw and nothing happens.
        On Error Resume Next
        ' Shows the hidden Chrome windows again before the automation starts.
        For Each proc In processrunning
            If proc.ProcessName = "chrome" Then
                mywindow = proc.MainWindowHandle.ToInt32
                ShowWindow(mywindow, 1)
            End If
        Next
        Application.DoEvents()
        Application.DoEvents()
        ' Only the button in column 7 starts the worker, and it passes that button's row.
        If e.Column = 7 Then
            BackgroundWorker1.RunWorkerAsync(e.Row)
        End If
    End Sub

    Private Sub sprUdin_Advance(sender As Object, e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUdin.Advance
        ' Advancing past the last cell appends one empty row at the end, so entry can continue.
        If e.AdvanceNext Then
            sprUdin_Sheet1.Rows.Add(sprUdin_Sheet1.RowCount, 1)
        End If
    End Sub
End Class
