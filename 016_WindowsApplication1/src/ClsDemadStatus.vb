' Logs each chosen assessee into the income-tax e-filing portal through a Chrome-backed
' DriverforAutomation, opens the outstanding-demand page and saves the listed demands into
' DemadStatus. OutStandingDemand builds the assessee list according to DemandCase. For each
' assessee it signs in with the stored PAN and password, waits on page text and URL changes, hands
' the demand list to PopulateDemand and then signs out. PopulateDemand parses the text file whose
' path the driver returns into rows. Both methods share dtDemandSt, a DemadStatus-shaped table
' created once per run, together with the global StrSql and Connect helpers.
Imports MySql.Data.MySqlClient
Public Class ClsDemadStatus
    ''' <summary>
    ''' DemandCase picks which assessees are processed. A value matching no Case leaves
    ''' dtSelectedAssessee empty, so the loop below runs zero times, though the browser is still
    ''' started and disposed.
    ''' </summary>
    Public Sub OutStandingDemand(ByVal DemandCase As String)
        Dim dtSelectedAssessee As New DataTable

        Dim intLastUpdatedAssesseeCode As Integer = 0
        Dim dtDemandSt As DataTable
        Dim taskDriver As DriverforAutomation
        Dim counter As Integer
        Dim URL As String
        Select Case DemandCase
            Case "DemandALL"
                ' intLastUpdatedAssesseeCode is still 0 here, so the test only checks that the
                ' ListUpdateUpto setting exists. If it holds 120, only assessees numbered above
                ' 120 that have a password and no DemadStatus rows yet are selected.
                If dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length > 0 And intLastUpdatedAssesseeCode = 0 Then
                    intLastUpdatedAssesseeCode = dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0).Item("KeyValue")
                End If
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus) and AssesseeNo>" & intLastUpdatedAssesseeCode.ToString & " order by AssesseeNo"
                dtSelectedAssessee = Connect.GetTable(StrSql)
                GoTo groupCont
            Case "DemandGroup"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus)"
                dtSelectedAssessee = Connect.GetTable(StrSql)
                GoTo groupCont
            Case "DemandIndividual"
                ' Individual mode works on a copy of the already-loaded dtAssessee instead of
                ' querying, so its columns must include AssesseeNo, PAN, eFilePwd and
                ' AssesseeName.
                dtSelectedAssessee = dtAssessee.Copy()
                GoTo groupCont
            Case "DemandSelected"
                ' Selected mode reads the assessee number from column 2 of the active row in the
                ' demand-status grid. Val turns a blank cell into 0.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where AssesseeNo=" & Val(frmDemandStatus.sprDemandstatus_Sheet1.Cells(frmDemandStatus.sprDemandstatus_Sheet1.ActiveRowIndex, 2).Value).ToString & ""
                dtSelectedAssessee = Connect.GetTable(StrSql)
                GoTo groupCont
        End Select
groupCont:
        ' The -1 filter fetches DemadStatus's columns with no rows, giving an empty table that
        ' PopulateDemand fills and later saves.
        StrSql = "Select * from DemadStatus where AssesseeNo=-1"
        dtDemandSt = Connect.GetTable(StrSql)
        taskDriver = New DriverforAutomation("Chrome")
        counter = 0
        URL = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        For intRow As Integer = counter To dtSelectedAssessee.Rows.Count - 1
            intLastUpdatedAssesseeCode = Val(dtSelectedAssessee.Rows(intRow)("AssesseeNo").ToString)
            ' Progress is reported before each login, with the assessee number and the global
            ' strAY.
            Call Connect.WorkDoneTriggered("eDemand", intLastUpdatedAssesseeCode, strAY)
            Threading.Thread.Sleep(800)
            taskDriver.Navigate(URL)
            ' A logout confirmation left over from an earlier session blocks the login form. It is
            ' dismissed and the login page reloaded until the text is gone.
            While taskDriver.GetContent("body").ToString.Contains("Are you sure you want to Logout?")
                Threading.Thread.Sleep(500)
                taskDriver.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                While taskDriver.Url.Contains("sessionExpire")
                End While

                taskDriver.Navigate(URL)

            End While
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            taskDriver.PerformsendKeysById("panAdhaarUserId", dtSelectedAssessee.Rows(intRow).Item("PAN").ToString)
            taskDriver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

            ' The PAN step waits until the URL reaches the password page. Known rejection messages
            ' jump to DriverClose to skip this assessee. A closed driver leaves the loop so the
            ' driver is still disposed. An empty URL ends the whole run at once, without reaching
            ' the dispose call.
            Do
                If taskDriver.DriverClose = True Then Exit For
                If taskDriver.GetContent("body").ToString.Contains("PAN does not exist") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("This is a Mandatory Field") Then GoTo DriverClose
                If taskDriver.Url = "" Then Exit Sub

                Application.DoEvents()
            Loop Until taskDriver.Url.Contains("password")
            Threading.Thread.Sleep(400)
            ' The checkbox is ticked before the password is typed, and the pauses give the page
            ' time to react between steps.
            taskDriver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
            Threading.Thread.Sleep(500)
            taskDriver.PerformsendKeysById("loginPasswordField", dtSelectedAssessee.Rows(intRow).Item("eFilePwd").ToString)
            Threading.Thread.Sleep(1500)
            taskDriver.SelectAndSendEnterkey("loginPasswordField")
            Threading.Thread.Sleep(500)
            ' Polls until the dashboard loads. It answers the active-session popup, skips to the
            ' next assessee on a wrong password or an OTP-only login, and clicks through the
            ' welcome screen when it appears.
            While taskDriver.Url.Contains("dashboard") = False

                If taskDriver.GetContent("body").ToString.Contains("session is currently active") Then
                    taskDriver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                End If
                If taskDriver.GetContent("body").ToString.Contains("Invalid Password") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("Login using OTP") Then GoTo DriverClose
                If taskDriver.GetContent("body").ToString.Contains("session is currently active") Then taskDriver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                If taskDriver.Url.Contains("welcomeScreen") Then
                    taskDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                End If
                If taskDriver.Url = "" Then Exit Sub
                Application.DoEvents()
            End While
            While taskDriver.GetContent("body").ToString.Contains("Loading")
                If taskDriver.Url = "" Then Exit Sub
                Application.DoEvents()
                If taskDriver.DriverClose = True Then Exit Sub
            End While

            Threading.Thread.Sleep(100)
            taskDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Threading.Thread.Sleep(200)
            ' The navigation-bar link and then the menu item lead to the outstanding-demand master
            ' page. The next loop waits for that URL before reading anything.
            taskDriver.PerformLinkByCssSelector("#navBar-\ 5")
            Threading.Thread.Sleep(200)
            taskDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button/span")
            Threading.Thread.Sleep(300)
            While taskDriver.Url.Contains("response-to-outstanding-demand/master") = False
                If taskDriver.Url = "" Then Exit Sub
                Application.DoEvents()
            End While
            While taskDriver.GetContent("body").ToString.Contains("Loading")
                If taskDriver.Url = "" Then Exit Sub
                Application.DoEvents()
                If taskDriver.DriverClose = True Then Exit Sub
            End While
            Threading.Thread.Sleep(300)
            ' When the portal reports no demands, nothing is parsed, so any earlier DemadStatus
            ' rows for this assessee stay untouched.
            If taskDriver.GetContent("body").ToString.Contains("No records of outstanding demand found") Then
            Else

                Dim iele As String
                ' GetArrayByxPath returns a string that PopulateDemand treats as the path of a
                ' text file holding the matched block's content.
                iele = taskDriver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard/app-response-to-outstanding-demand/div/app-master/div/div[1]/div[3]/div")
                Threading.Thread.Sleep(300)
                PopulateDemand(dtSelectedAssessee.Rows(intRow).Item("AssesseeNo").ToString, dtSelectedAssessee.Rows(intRow).Item("PAN").ToString, dtSelectedAssessee.Rows(intRow).Item("AssesseeName").ToString, dtDemandSt, iele)
                Threading.Thread.Sleep(100)

            End If
            taskDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Application.DoEvents()
            Threading.Thread.Sleep(400)
            ' Signs out through the header menu and then waits until the portal is back on a
            ' foportal URL, so the next login starts clean.
            taskDriver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
            Threading.Thread.Sleep(400)
            taskDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
            Threading.Thread.Sleep(400)
            While taskDriver.Url.Contains("sessionExpire")
                If taskDriver.DriverClose = True Then Exit For
            End While
            While taskDriver.Url.Contains("foportal") = False
                If taskDriver.DriverClose = True Then Exit For
            End While
' Target for the skipped-assessee jumps; control moves straight on to the next row.
DriverClose:
        Next
        Threading.Thread.Sleep(500)

        taskDriver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' strAss receives the AssesseeNo text and is converted implicitly to Long.
    ''' </summary>
    Public Function PopulateDemand(ByVal strAss As Long, ByVal strPAN As String, ByVal strAName As String, ByVal dtDemandSt As DataTable, ByVal strFile As String)
        ' With Resume Next, any failing line, such as an index past the end of StrArr or a label
        ' with no colon, is skipped and parsing carries on.
        On Error Resume Next
        strFile = My.Computer.FileSystem.ReadAllText(strFile)

        Dim StrArr() As String = Text.RegularExpressions.Regex.Split(strFile, "\n")
        Dim intVar As Short = 0
        Dim DRow As DataRow
        ' Existing rows for this assessee are deleted first, so a re-fetch replaces the stored
        ' demands rather than adding to them.
        StrSql = "Delete from DemadStatus where AssesseeNo='" & strAss.ToString & "'"
        Connect.RunSql(StrSql)
        For Each cRow In StrArr
            ' The first two lines (indexes 0 and 1) are never parsed as fields.
            If intVar > 1 Then
                ' Each "Demand Reference No:" line starts a new row. Later labels fill that row
                ' until the next reference line, and the DIN is taken from the line below the
                ' label.
                If cRow.StartsWith("Demand Reference No:") Then
                    DRow = dtDemandSt.NewRow()
                    DRow.Item("AssesseeNo") = strAss
                    DRow.Item("AssesseeName") = strAName
                    DRow.Item("AssesseePAN") = strPAN
                    DRow.Item("DIN") = Trim(StrArr(intVar + 1).ToString)
                End If
                If cRow.StartsWith("Assessment Year") Then
                    ' Split(":")(1) keeps the text between the first and second colon, so "Section
                    ' Code : 143(1a)" yields "143(1a)", while a value containing its own colon is
                    ' cut short.
                    DRow.Item("DemandYear") = Trim(cRow.Split(":")(1))
                End If
                If cRow.StartsWith("Date of Demand Raised") Then
                    ' The raised date sits on the line above its label. It is stored as dd/MM/yyyy
                    ' only when it parses as a date.
                    If IsDate(Trim(StrArr(intVar - 1).ToString)) Then
                        DRow.Item("DemandDate") = CDate(Trim(StrArr(intVar - 1).ToString)).ToString("dd/MM/yyyy")
                    End If
                End If
                If cRow.StartsWith("Section Code") Then
                    DRow.Item("SectionCode") = Trim(cRow.Split(":")(1))
                End If
                If cRow.StartsWith("Outstanding Demand Amount") Then
                    DRow.Item("DemandAmount") = Trim(StrArr(intVar + 1).ToString)
                End If
                If cRow.StartsWith("Accrued Interest") Then
                    DRow.Item("AccruedInt") = Trim(StrArr(intVar + 1).ToString)
                End If
                If cRow.StartsWith("Pending Payment") Then
                    ' The pending amount is read two lines below its label, unlike the other
                    ' amounts, which are one line below.
                    DRow.Item("PendingPayment") = Trim(StrArr(intVar + 2).ToString)
                End If
                If cRow.StartsWith("Response Type") Then
                    DRow.Item("ResponceType") = Trim(cRow.Split(":")(1))
                End If
                ' The Date label must be tested first, because "AO Response Date" also starts with
                ' "AO Response".
                If cRow.StartsWith("AO Response Date") Then
                    DRow.Item("DateofService") = Trim(cRow.Split(":")(1))
                ElseIf cRow.StartsWith("AO Response") Then
                    DRow.Item("uploadBy") = Trim(cRow.Split(":")(1))
                End If
                If cRow.StartsWith("Rectification Rights") Then
                    DRow.Item("RectifictionRights") = Trim(cRow.Split(":")(1))
                End If
                If cRow.StartsWith("Mode of Service") Then
                    DRow.Item("ModeofService") = Trim(cRow.Split(":")(1))
                End If

            End If
            dtDemandSt.Rows.Add(DRow)
            intVar = intVar + 1
        Next
        ' UpdateDataSet uses the empty-schema select to write the table's added rows back to
        ' DemadStatus.
        StrSql = "Select * from DemadStatus where AssesseeNo=-1"
        Connect.UpdateDataSet(StrSql, dtDemandSt)
    End Function

End Class
