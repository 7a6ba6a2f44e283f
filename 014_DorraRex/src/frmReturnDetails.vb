' Shows and saves filing records from the AuditReturnFile table through an eight-column grid, and
' drives a browser session to log an assessee in to the tax portal. The load step copies every
' record into the grid, and Save rewrites the current assessee's records from the grid's filled
' rows. Both use the same column order: name, PAN, AY, filed by, filed on, form, acknowledgement
' number and status. The dt field holds whichever table was read last.
Imports System.Data
Imports System.Data.OleDb
Public Class frmReturnDetails
    Dim strSql As String
    Dim dsAssessee As DataSet = New DataSet
    Dim dsInfo As DataSet = New DataSet
    Dim daAssessee As New OleDb.OleDbDataAdapter
    Dim PAN As String
    Dim dt As DataTable

    Private Sub frmReturnDetails_Load(sender As Object, e As EventArgs) Handles Me.Load
        TextBackColor(btnSave)
        TextBackColor(btnUpdate)
        TextBackColor(btnClose)
        LoadFromDataBase()
    End Sub

    Private Sub btnClose_Click(sender As Object, e As EventArgs) Handles btnClose.Click
        Me.Close()
    End Sub

    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click
        ' NavigationVariable is set to 5 before it is passed to PerformAutomation, and then a
        ' separate driver is opened here for the login steps.
        NavigationVariable = 5
        PerformAutomation(NavigationVariable)
        Dim Url As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim d As New DriverforAutomation("Chrome")
        d.Navigate(Url)
        ' DoEvents and short sleeps keep the form responsive and give the page time to render
        ' before the user ID field is awaited, with 30 as the limit.
        Application.DoEvents()
        Threading.Thread.Sleep(400)
        d.WaitForElementById("panAdhaarUserId", 30)
        Threading.Thread.Sleep(100)
        d.ClickById("panAdhaarUserId")
        d.PerformsendKeysById("panAdhaarUserId", strAssesseeUserID)

        d.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
        ' Pumps UI messages until the browser reaches the password page. An empty URL is taken as
        ' the browser being gone and ends the handler.
        While Not d.Url.Contains("password")
            If d.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While
        ' The checkbox is clicked before the password is typed. Enter is sent in the field and the
        ' login button is then clicked too.
        d.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        Threading.Thread.Sleep(500)
        d.PerformsendKeysById("loginPasswordField", strAssesseeUserPassword)
        Threading.Thread.Sleep(1500)
        d.SelectAndSendEnterkey("loginPasswordField")
        Threading.Thread.Sleep(500)
        d.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        ' Waits for the dashboard. On each pass it dismisses the "session is currently active"
        ' popup through its second button and skips the welcome screen through its first button.
        ' An empty URL ends the handler.
        While Not d.Url.Contains("dashboard")
            If d.GetContent("body").ToString.Contains("session is currently active") Then
                d.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If d.Url.Contains("welcomeScreen") Then
                d.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If d.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        End While
        Threading.Thread.Sleep(100)
        ' Scrolls the dashboard back to the top after login.
        d.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

    End Sub

    Private Sub LoadFromDataBase()
        Dim strSql As String = "select * from AuditReturnFile  order by FiledBy "
        dt = GetTable(strSql)
        ' With no records the grid is left as it is.
        If dt.Rows.Count > 0 Then
            ' One grid row is added for each record, and cells are filled from row 0 in the column
            ' order that Save reads back.
            sprReturnDetails_Sheet1.Rows.Add(1, dt.Rows.Count)
            For i = 0 To dt.Rows.Count - 1
                sprReturnDetails_Sheet1.Cells(i, 0).Text = dt.Rows(i).Item("AssesseeName").ToString
                sprReturnDetails_Sheet1.Cells(i, 1).Text = dt.Rows(i).Item("AssesseePAN").ToString
                sprReturnDetails_Sheet1.Cells(i, 2).Text = dt.Rows(i).Item("AY").ToString
                sprReturnDetails_Sheet1.Cells(i, 3).Text = dt.Rows(i).Item("FiledBy").ToString
                sprReturnDetails_Sheet1.Cells(i, 4).Text = dt.Rows(i).Item("FiledOn").ToString
                sprReturnDetails_Sheet1.Cells(i, 5).Text = dt.Rows(i).Item("FormName").ToString
                sprReturnDetails_Sheet1.Cells(i, 6).Text = dt.Rows(i).Item("AckNo").ToString
                sprReturnDetails_Sheet1.Cells(i, 7).Text = dt.Rows(i).Item("Status").ToString
            Next
        End If
    End Sub

    Private Sub btnSave_Click(sender As Object, e As EventArgs) Handles btnSave.Click
        dt = New DataTable
        ' Deleting first means the grid's rows replace this assessee's records rather than adding
        ' to them.
        Dim strSql As String = "Delete from AuditReturnFile Where AssesseeNo = " & intAssesseeNo.ToString & ""
        RunSql(strSql)
        ' Run after the delete, this select returns an empty table that still carries the columns,
        ' so NewRow gets the right schema.
        strSql = "Select * from AuditReturnFile Where AssesseeNo = " & intAssesseeNo.ToString & ""
        dt = GetTable(strSql)
        ' Only non-empty rows are saved. For example, with 3 filled rows, i runs 0 to 2 and 3
        ' records are written.
        For i = 0 To sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            Dim dr As DataRow = dt.NewRow

            ' AssesseeNo comes from the second command-line argument, so this line throws if fewer
            ' than two arguments were given.
            dr.Item("AssesseeNo") = My.Application.CommandLineArgs(1)
            dr.Item("AssesseeName") = sprReturnDetails_Sheet1.Cells(i, 0).Text
            dr.Item("AssesseePAN") = sprReturnDetails_Sheet1.Cells(i, 1).Text
            dr.Item("AY") = sprReturnDetails_Sheet1.Cells(i, 2).Text
            dr.Item("FiledBy") = sprReturnDetails_Sheet1.Cells(i, 3).Text
            dr.Item("FiledOn") = sprReturnDetails_Sheet1.Cells(i, 4).Text
            dr.Item("FormName") = sprReturnDetails_Sheet1.Cells(i, 5).Text
            dr.Item("AckNo") = sprReturnDetails_Sheet1.Cells(i, 6).Text
            dr.Item("Status") = sprReturnDetails_Sheet1.Cells(i, 7).Text
            dt.Rows.Add(dr)
        Next
        ' Writes the added rows back through the same select that produced the table.
        UpdateDataSet(strSql, dt)
    End Sub
    ''' <summary>
    ''' Hover shows the green button image and leaving restores the violet one. The same pattern is
    ''' used for all three buttons.
    ''' </summary>
    Private Sub btnClose_MouseHover(sender As Object, e As EventArgs) Handles btnClose.MouseHover
        btnClose.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnClose_MouseLeave(sender As Object, e As EventArgs) Handles btnClose.MouseLeave
        btnClose.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnSave_MouseHover(sender As Object, e As EventArgs) Handles btnSave.MouseHover
        btnSave.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnSave_MouseLeave(sender As Object, e As EventArgs) Handles btnSave.MouseLeave
        btnSave.BackgroundImage = btnViolet.BackgroundImage
    End Sub
    Private Sub btnUpdate_MouseHover(sender As Object, e As EventArgs) Handles btnUpdate.MouseHover
        btnUpdate.BackgroundImage = btnGreen.BackgroundImage
    End Sub
    Private Sub btnUpdate_MouseLeave(sender As Object, e As EventArgs) Handles btnUpdate.MouseLeave
        btnUpdate.BackgroundImage = btnViolet.BackgroundImage
    End Sub
End Class
