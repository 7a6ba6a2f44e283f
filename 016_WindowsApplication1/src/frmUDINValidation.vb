' Lists the UDIN records saved for the current assessment year in a grid, adds a row for each
' assessee whose PAN is not yet listed, and loads the saved auditors into a combo box. Picking an
' auditor fills the user ID and password boxes from that entry. Clicking the grid's button column
' shows the browser windows hidden at load and starts a background worker. On its first run the
' worker logs in to the e-filing portal and walks to the UDIN view page; every run then types the
' row's PAN into the search field. The driver and the run counter persist across runs, so login
' happens once per form instance.
Imports System.ComponentModel
Imports System.Math
Imports Microsoft.Office.Interop
Imports CrystalDecisions
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports MySql.Data.MySqlClient
Imports System.Data.SqlClient
Public Class frmUDINValidation

    Private Declare Function ShowWindow Lib "user32.dll" (ByVal hWnd As IntPtr, ByVal nCmdShow As Integer) As Boolean
    ''' <summary>
    ''' Counts worker runs; only the first run logs in and navigates, and later runs reuse the open
    ''' page.
    ''' </summary>
    Dim intvalidate As Integer = 0
    Public driver As New DriverforAutomation("Chrome")
    Dim mywindow As Integer
    ''' <summary>
    ''' The process list is captured once, when the form is created, so browser processes started
    ''' later are not hidden or shown by the loops below.
    ''' </summary>
    Dim processrunning() As Process = Process.GetProcesses
    Private Sub frmUDINValidation_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles MyBase.Load
        For Each p As Process In processrunning
            If p.ProcessName = "chrome" Then
                mywindow = p.MainWindowHandle.ToInt32
                ' A show command of 0 hides the window; the button handler later passes 1 to show
                ' it again.
                ShowWindow(mywindow, 0)
            End If
        Next
        TextBackColor(Me)

        ' Rows for 2019-20 are stored with a null Col7, while other years store the year text
        ' there.
        If strAY = "2019-20" Then
            StrSql = "select * from Master where Description='Udin' and Col7 is Null"
        Else
            StrSql = "select * from Master where Description='Udin' and Col7='" & Replace(strAY, "'", "''") & "'"
        End If

        Dim dt As DataTable
        Dim rowheight As Integer = 0
        Dim x As Short
        dt = Connect.GetTable(StrSql)
        For x = 0 To dt.Rows.Count - 1
            ' Keeps one spare row below the data; with RowCount 1, x = 0 gives 0 >= 0, so RowCount
            ' becomes 2 before row 0 is written.
            If x >= sprUdin_Sheet1.RowCount - 1 Then
                sprUdin_Sheet1.RowCount += 1
            End If
            sprUdin_Sheet1.Cells(x, 0).Text = dt.Rows(x)("RowID").ToString
            sprUdin_Sheet1.Cells(x, 1).Text = dt.Rows(x)("Col1").ToString
            sprUdin_Sheet1.Cells(x, 2).Text = dt.Rows(x)("Col2").ToString
            sprUdin_Sheet1.Cells(x, 3).Text = dt.Rows(x)("Col3").ToString
            sprUdin_Sheet1.Cells(x, 4).Text = dt.Rows(x)("Col4").ToString
            sprUdin_Sheet1.Cells(x, 5).Text = dt.Rows(x)("Col5").ToString
            sprUdin_Sheet1.Cells(x, 6).Text = dt.Rows(x)("Col6").ToString
            rowheight = sprUdin_Sheet1.Rows(x).GetPreferredHeight
            sprUdin_Sheet1.Rows(x).Height = rowheight
        Next

        'populate  remaining  empty row for assessee
        StrSql = "select PAN,FirstName,MiddleName,LastName,txtCAMembershipNo,txtCAFirstName,txtCAMiddleName,txtCALastName from Form3CDMain where AY='" & Replace(strAY, "'", "''") & "'"

        Dim ifcontain As Boolean
        dt = New DataTable
        dt = Connect.GetTable(StrSql)
        For i As Short = 0 To dt.Rows.Count - 1
            ifcontain = False
            ' Only the first NonEmptyRowCount rows are searched, so filled rows are assumed to be
            ' contiguous from the top.
            For j As Short = 0 To sprUdin_Sheet1.NonEmptyRowCount - 1
                If Trim(sprUdin_Sheet1.Cells(j, 2).Text) = Trim(dt.Rows(i)("PAN").ToString) Then
                    ifcontain = True
                    Exit For
                End If
            Next
            If ifcontain = False Then
                ' The first empty row sits at index NonEmptyRowCount; the following test is then
                ' always true, so each new assessee grows the grid by one row.
                Dim index = sprUdin_Sheet1.NonEmptyRowCount
                If index >= sprUdin_Sheet1.NonEmptyRowCount - 1 Then
                    sprUdin_Sheet1.RowCount += 1
                End If
                sprUdin_Sheet1.Cells(index, 1).Text = Trim(Trim(dt.Rows(i)("FirstName").ToString) + " " + Trim(dt.Rows(i)("MiddleName").ToString) + " " + Trim(dt.Rows(i)("LastName").ToString))
                sprUdin_Sheet1.Cells(index, 2).Text = Trim(dt.Rows(i)("PAN").ToString)
                sprUdin_Sheet1.Cells(index, 3).Text = Trim(dt.Rows(i)("txtCAFirstName").ToString + " " + dt.Rows(i)("txtCAMiddleName").ToString + dt.Rows(i)("txtCALastName").ToString)
                sprUdin_Sheet1.Cells(index, 4).Text = Trim(dt.Rows(i)("txtCAMembershipNo").ToString)
            End If
        Next
        StrSql = "SELECT col13,col14,col15,col17 from Master where Description='Auditor'"
        ' The same auditor query runs on either the SQL Server or the MySQL connection, opening it
        ' first if needed. Each entry is built as col17-col13-col14-col15.
        If blnIsMySql = False Then
            If cnTPIT.State <> ConnectionState.Open Then
                cnTPIT.Open()
            End If
            cboAuditorName.Items.Clear()
            Dim cmd As New SqlCommand(StrSql, cnTPIT)
            Dim dr As SqlDataReader
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    cboAuditorName.Items.Add(dr("col17").ToString & "-" & dr("col13").ToString & "-" & dr("col14").ToString & "-" & dr("col15").ToString)
                End While
            End If
            dr.Close()
        Else
            If cnTPITMysql.State <> ConnectionState.Open Then
                cnTPITMysql.Open()
            End If
            cboAuditorName.Items.Clear()
            Dim cmd As New MySqlCommand(StrSql, cnTPITMysql)
            Dim dr As MySqlDataReader
            dr = cmd.ExecuteReader
            If dr.HasRows Then
                While dr.Read
                    cboAuditorName.Items.Add(dr("col17").ToString & "-" & dr("col13").ToString & "-" & dr("col14").ToString & "-" & dr("col15").ToString)
                End While
            End If
            dr.Close()
        End If
    End Sub
    Private Sub cboAuditorName_SelectedIndexChanged(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles cboAuditorName.SelectedIndexChanged
        If cboAuditorName.Text.Contains("-") Then
            ' Splitting an entry on dashes gives col17 at index 0, col13 (user ID) at index 1 and
            ' col14 (password) at index 2.
            txtCAUserID.Text = cboAuditorName.Text.Split("-")(1)
            txtCApwd.Text = cboAuditorName.Text.Split("-")(2)
        End If
    End Sub

    Private Sub BackgroundWorker1_DoWork(ByVal sender As System.Object, ByVal e As System.ComponentModel.DoWorkEventArgs) Handles BackgroundWorker1.DoWork
        ' e.Argument carries the grid row whose button was clicked.
        Dim rowindex As Integer = e.Argument
        intvalidate = intvalidate + 1
        ' The PAN search box is cleared first, so a later run does not append to the previous PAN.
        driver.PerformScript("document.getElementById('ViewFormListForUDIN_panNo').value = ''")

        If intvalidate > 1 Then
        Else

            driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
            ' strLogin selects between two entry paths. Both close the dialog, press the secondary
            ' button and follow the login link, with one-second pauses for the page to react.
            If strLogin = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng" Then
                driver.PerformScript("$('#pmgky').dialog('close');")
                System.Threading.Thread.Sleep(1000)
                driver.ClickOnCssClassMul_Link("sec_btn")
                System.Threading.Thread.Sleep(1000)
                driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")

                ' Waits for the English login page before typing credentials; an empty URL ends
                ' the run.
                While driver.Url() <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url() = "" Then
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
                While driver.Url() <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url() = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                End While
                driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")

                While driver.Url() <> "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng"
                    If driver.Url() = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                End While

                driver.PerformsendKeysById("Login_userName", txtCAUserID.Text)
                driver.PerformsendKeysById("Login_password", txtCApwd.Text)
            End If

            ' Repeats until the UDIN view page is reached. On any of the three intermediate pages
            ' it opens the My Account menu and follows the UDIN link. Each inner loop exits after
            ' one pass, so it acts as a check and not a retry.
            While driver.Url().Contains("vieworUpdateUDIN.html") = False
                While (driver.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID"))
                    While (driver.CheckForControl("a[class='top']"))
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
                While (driver.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/LoginAs.html"))
                    While (driver.CheckForControl("a[class='top']"))
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
                While (driver.Url().Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html"))
                    While (driver.CheckForControl("a[class='top']"))
                        driver.ClickElementFromMulti("a[class='top']", "My Account")
                        driver.PerformLinkByCssSelector("[href*='vieworUpdateUDIN.html']")
                        Exit While
                    End While
                End While
            End While
        End If
        ' Column 2 holds the PAN. Colouring that cell green marks which rows have been sent to the
        ' portal.
        driver.PerformsendKeysById("ViewFormListForUDIN_panNo", sprUdin_Sheet1.Cells(rowindex, 2).Text)
        sprUdin_Sheet1.Cells(rowindex, 2).BackColor = Color.Green
    End Sub

    Private Sub sprUdin_ButtonClicked(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.EditorNotifyEventArgs) Handles sprUdin.ButtonClicked
        ' Any error in this handler is ignored. This includes starting the worker while it is
        ' still busy, in which case the click simply does nothing.
        On Error Resume Next

        For Each p As Process In processrunning
            If p.ProcessName = "chrome" Then
                mywindow = p.MainWindowHandle.ToInt32
                ' Restores the browser windows hidden at load, so the portal is visible while the
                ' worker drives it.
                ShowWindow(mywindow, 1)
            End If
        Next
        Application.DoEvents()
        Application.DoEvents()
        ' Only the button in column 7 starts validation; clicks in other button columns only show
        ' the browser.
        If e.Column = 7 Then
            BackgroundWorker1.RunWorkerAsync(e.Row)
        End If
    End Sub

    Private Sub sprUdin_Advance(ByVal sender As Object, ByVal e As FarPoint.Win.Spread.AdvanceEventArgs) Handles sprUdin.Advance
        If e.AdvanceNext = True Then
            ' When the user moves past the last cell, a new row is appended at the end so entry
            ' can continue.
            sprUdin_Sheet1.Rows.Add(sprUdin_Sheet1.RowCount, 1)
        End If
    End Sub

End Class
