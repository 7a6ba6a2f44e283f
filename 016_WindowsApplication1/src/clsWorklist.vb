' Drives a Chrome browser through the income tax e-filing portals to collect outstanding demands
' and e-proceedings for each assessee, and to fill in a bank prevalidation form. OutStandingDemand
' and Eprocedding first pick assessee rows (all still-pending ones, one group, or the currently
' loaded individual). They then log in with each row's PAN and e-file password, poll the URL and
' page text until each step lands, and log out before moving to the next row. Eprocedding passes
' the scraped dashboard text to the four-argument SaveWorklistProceding, which splits it into
' records and replaces that assessee's tblProceedings rows. SaveOutstandingDeemand rebuilds
' DemadStatus rows in the same way from a table already open in a driver. Every method relies on
' StrSql, Connect and dtAssessee, which are declared outside the class, so calls overwrite the
' same StrSql.
Imports System.Data.SqlClient
Imports System.Text.RegularExpressions
Imports System.Windows.Forms.AxHost
Imports EOU
Imports FarPoint.Win
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread.Model
Imports OpenQA.Selenium
Imports RestSharp
Imports System.ComponentModel
Imports WAProAPI.Controls
Imports WAProAPI.Models
Imports WAProAPI

''' <summary>
''' Keeps no state of its own; OutStandingDemand, Eprocedding and PreValidateBank each create their
''' own browser driver and dispose of it, while SaveOutstandingDeemand works on a driver handed to
''' it.
''' </summary>
Public Class clsWorklist
    ''' <summary>
    ''' DemandCase selects the source rows: "DemandALL" resumes after the saved eProcessUpto
    ''' setting, "DemandGroup" uses the group chosen on frmAssesseeIndex, and "DemandIndividual"
    ''' uses the loaded assessee. Any other value leaves the table empty, so the loop does nothing.
    ''' </summary>
    Public Sub OutStandingDemand(ByVal DemandCase As String)
        Dim eProcessID As Long
        Dim sDemandYear = ""
        Dim sSectionCode = ""
        Dim sDIN = ""
        Dim sDemandDate = ""
        Dim sDemandAmount = ""
        Dim suploadBy = ""
        Dim sRectifictionRights = ""
        Dim dtAssesseeTemp As New DataTable

        Select Case DemandCase
            Case "DemandALL"
                ' eProcessID is still 0 here, so the test only checks that the setting exists. Its
                ' value then becomes the lower bound; for example, a stored 120 selects assessees
                ' numbered 121 and up.
                If dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'").Length > 0 And eProcessID = 0 Then
                    eProcessID = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='eProcessUpto'")(0).Item("KeyValue"))
                End If
                ' Rows with an empty password, and assessees that already have DemadStatus rows,
                ' are left out. Ordering by AssesseeNo keeps the resume point meaningful.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and " &
                        "AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus) and AssesseeNo>" & eProcessID.ToString & " order by AssesseeNo"
                dtAssesseeTemp = Connect.GetTable(StrSql)

            Case "DemandGroup"
                ' Single quotes in the group name are doubled so that the SQL literal stays
                ' intact.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and " &
                        "Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus)"
                dtAssesseeTemp = Connect.GetTable(StrSql)

            Case "DemandIndividual"
                ' Copies the table so the loop works on its own rows rather than on the shared
                ' dtAssessee.
                dtAssesseeTemp = dtAssessee.Copy

        End Select

        Dim driver As DriverforAutomation = New DriverforAutomation("Chrome")

        ' Row index where the For loop starts. It moves past a row only when that row's login page
        ' is flagged by PageSource_OutStanding, so the flagged row is skipped after the jump back
        ' to STARTUPLoad.
        Dim lastProcessAsseeId As Integer = 0
' Reached at the start and by GoTo from inside the loop. Because the label sits before the For
' statement, the loop restarts at lastProcessAsseeId.
STARTUPLoad:
        driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")

        ' Closes the pmgky jQuery dialog before the login buttons are clicked.
        driver.PerformScript("$('#pmgky').dialog('close');")
        System.Threading.Thread.Sleep(1000)

        driver.ClickOnCssClassMul_Link("sec_btn")

        ' An expired-session page is left through its link back to the login home before the
        ' login-button click below.
        If driver.GetContent("body").ToString.Contains("Session has expired!") Then
            driver.PerformLinkByCssSelector("[href*='LoginHome.html']")
        End If
        System.Threading.Thread.Sleep(1000)

        driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")

        For i As Integer = lastProcessAsseeId To dtAssesseeTemp.Rows.Count - 1
            ' Each wait loop here treats an empty Url as the browser being gone and ends the whole
            ' run; the jsessionid variant of the login page also counts as ready.
            Do Until driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
                If driver.Url = "" Then Exit Sub
                If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/Login.html;jsessionid=") Then Exit Do
                Application.DoEvents()
            Loop

            driver.PerformsendKeysById("Login_userName", dtAssesseeTemp.Rows(i).Item("PAN").ToString)
            driver.PerformsendKeysById("Login_password", dtAssesseeTemp.Rows(i).Item("eFilePwd").ToString)
            ' Val returns 0 for text that is not numeric, so a bad AssesseeNo records 0.
            eProcessID = Val(dtAssesseeTemp.Rows(i).Item("AssesseeNo").ToString)
            ' An expired session here restarts from lastProcessAsseeId, which this path does not
            ' advance, so rows from that index onward are visited again.
            If driver.GetContent("body").ToString.Contains("Session has expired!") Then GoTo STARTUPLoad

            ' Waits for the account home page. The address-update page is left through its
            ' backToDashboard script, and the ID-suffixed home and skip-address pages also end the
            ' wait.
            Do Until driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
                If driver.Url = "" Then Exit Sub
                If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                    driver.PerformScript("backToDashboard();")
                    Exit Do
                End If
                If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then Exit Do
                If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then Exit Do

                ' When the page is flagged, the next pass begins at the following row, for example
                ' i = 3 gives a restart at 4.
                If driver.PageSource_OutStanding Then
                    lastProcessAsseeId = i + 1
                    GoTo STARTUPLoad
                End If
                Application.DoEvents()
            Loop
            System.Threading.Thread.Sleep(2000)

            ' While on the home page, opens header menu item 7 and follows the pending-actions
            ' link until that page opens. The inner loop also stops once no a.top element is
            ' found.
            Do While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID")
                Do While driver.CheckForControl("a[class='top']")
                    driver.ClickByXpath("//*[@id='header']/div[2]/ul/li[7]/p/a")
                    System.Threading.Thread.Sleep(50)

                    driver.PerformLinkByCssSelector("[href*='ViewPendingAct.html']")
                    If driver.Url.Contains("ViewPendingAct.html") Then Exit Do
                Loop
            Loop

            Do While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
                Do While driver.CheckForControl("a[class='top']")
                    driver.ClickByXpath("//*[@id='header']/div[2]/ul/li[7]/p/a")
                    System.Threading.Thread.Sleep(50)
                    driver.PerformLinkByCssSelector("[href*='ViewPendingAct.html']")
                    If driver.Url.Contains("ViewPendingAct.html") Then Exit Do
                Loop
            Loop

            ' Both home-page routes end up here; the method waits until the pending-actions page
            ' is showing.
            Do Until driver.Url.Contains("ViewPendingAct.html")
                If driver.Url = "" Then Exit Sub
                Application.DoEvents()
            Loop
            If driver.Url.Contains("ViewPendingAct.html") Then
                ' Only when DemandStatus reports false is the e-assessment list opened and read.
                Dim flgDemandStatus = driver.DemandStatus
                If Not flgDemandStatus Then
                    driver.ClickByXpath("//*[@id='dynamicContent']/div[2]/div[1]/h3/a")
                    Application.DoEvents()
                    If driver.Url.Contains("eAssessmentHomeIND.html") Then

                        ' Clears this assessee's stored proceedings before the list is read.
                        StrSql = "delete from tblProceedings where AssesseeNo=" & dtAssesseeTemp.Rows(i).Item("AssesseeNo").ToString & " "
                        Connect.RunSql(StrSql)
                        Dim intCountProceedings = driver.GetCountByxPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr")
                        ' Starts at 2 because row 1 of the table is taken as its header. A count
                        ' of 4 reads rows 2 to 4, and a count below 2 reads nothing.
                        For intCout = 2 To intCountProceedings
                            Do Until driver.Url.Contains("eAssessmentHomeIND.html")
                                If driver.Url = "" Then Exit Sub
                                Application.DoEvents()
                            Loop
                            ' Reads columns 1 to 4 and 6 to 8; column 5 is never read. The values
                            ' go only into these locals, which each row overwrites.
                            sDemandYear = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[1]")
                            sSectionCode = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[2]")
                            sDIN = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[3]")
                            sDemandDate = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[4]")
                            sDemandAmount = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[6]")
                            suploadBy = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[7]")
                            sRectifictionRights = driver.GetStringbyPath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[8]")
                            ' Opens the DIN link, waits for the details page, then clicks the
                            ' first details entry before moving to the next row.
                            driver.ClickByXpath("//*[@id='eAssessmentHomeIND']/table[2]/tbody/tr[" & intCout.ToString & "]/td[3]/a")
                            Do Until driver.Url.Contains("eAssessmentDetails.html")
                                If driver.Url = "" Then Exit Sub
                                Application.DoEvents()
                            Loop
                            driver.ClickByXpath("//*[@id='eAssessmentDetails_0']")

                        Next
                    End If
                End If
            End If

            ' Logs out, clicking the return link for as long as the URL shows the logout page, so
            ' the next row starts from the portal again.
            driver.ClickByXpath("//*[@id='header']/div[1]/div[2]/div/input")
            Do While driver.Url.Contains("Logout.html")
                driver.ClickByXpath("//*[@id='staticContentsUrl']/div/div[3]/div/a")
            Loop
            System.Threading.Thread.Sleep(500)
        Next
        ' Reached only when every row finishes; the Exit Sub paths return without reaching it.
        driver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Works on the newer e-filing portal. intReturnUpdate is both the lower bound in the
    ''' "DemandALL" query and a per-row filter applied to every case.
    ''' </summary>
    Public Sub Eprocedding(ByVal DemandCase As String, ByVal intReturnUpdate As Integer)
        Dim dtAssesseeTemp As New DataTable

        Select Case DemandCase
            Case "DemandALL"
                ' Also requires a non-empty PAN, and skips assessees that already have any
                ' tblProceedings row.
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and PAN <> '' and " &
                         "AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings) and AssesseeNo>" & intReturnUpdate.ToString & " order by AssesseeNo"
                dtAssesseeTemp = Connect.GetTable(StrSql)

            Case "DemandGroup"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and " &
                        "Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "' and AssesseeNo not in (Select Distinct AssesseeNo from tblProceedings)"
                dtAssesseeTemp = Connect.GetTable(StrSql)

            Case "DemandIndividual"
                dtAssesseeTemp = dtAssessee.Copy

        End Select
        Dim driver As DriverforAutomation = New DriverforAutomation("Chrome")
        ' Nothing here changes this value, so the loop always covers every row from 0.
        Dim lastProcessAsseeId As Integer = 0
        Dim UrlEprocessing = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        For i As Integer = lastProcessAsseeId To dtAssesseeTemp.Rows.Count - 1
            ' Rows numbered below intReturnUpdate fall straight through to Next. For example, with
            ' 50, a group row numbered 42 is skipped; a non-numeric number counts as 0.
            If Val(dtAssesseeTemp.Rows(i).Item("Assesseeno").ToString) >= intReturnUpdate Then
                If DemandCase = "DemandALL" Then
                    ' Saves progress in eProcessUpto before the row is worked, which is the same
                    ' setting OutStandingDemand reads as its starting bound.
                    AddUpdateApplicationSetting("eProcessUpto", dtAssesseeTemp.Rows(i).Item("Assesseeno").ToString)
                    Connect.WorkDoneTriggered("eProcess", CLng(Val(dtAssesseeTemp.Rows(i).Item("Assesseeno").ToString)), strAY)
                End If
                System.Threading.Thread.Sleep(800)
                driver.Navigate(UrlEprocessing)
                ' A leftover logout confirmation is answered with its first button. The code then
                ' spins until the URL leaves sessionExpired and reloads the login page, repeating
                ' while the prompt is still shown.
                Do While driver.GetContent("body").ToString.Contains("Are you sure you want to Logout?")
                    If driver.DriverClose Then GoTo CloseProgram
                    System.Threading.Thread.Sleep(500)

                    driver.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                    Do Until Not driver.Url.Contains("sessionExpired")
                    Loop
                    driver.Navigate(UrlEprocessing)
                Loop
                Application.DoEvents()
                System.Threading.Thread.Sleep(400)

                ' The PAN is submitted first; the password field only appears on a later page.
                driver.PerformsendKeysById("panAdhaarUserId", dtAssesseeTemp.Rows(i).Item("PAN").ToString)
                driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                Do
                    If driver.DriverClose Then GoTo CloseProgram


                    ' Each of these page texts means password login cannot go on for this PAN, so
                    ' the row is abandoned through NextAssesse. The loop ends once the URL
                    ' contains "password".
                    If driver.GetContent("body").ToString.Contains("Login using OTP") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("PAN does not exist") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("This is a Mandatory Field") Then
                        GoTo NextAssesse
                    End If
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop Until driver.Url.Contains("password")
                System.Threading.Thread.Sleep(400)
                ' Ticks the checkbox under passwordCheckBox, types the password and submits it
                ' with Enter, with pauses between the steps.
                driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
                System.Threading.Thread.Sleep(300)
                driver.PerformsendKeysById("loginPasswordField", dtAssesseeTemp.Rows(i).Item("eFilePwd").ToString)
                System.Threading.Thread.Sleep(1500)
                driver.SelectAndSendEnterkey("loginPasswordField")
                System.Threading.Thread.Sleep(500)

                ' Until the dashboard opens, this loop answers the active-session popup with its
                ' second button and passes the welcome screen. It abandons the row on an OTP
                ' prompt or an invalid password.
                Do Until driver.Url.Contains("dashboard")
                    If driver.DriverClose Then GoTo CloseProgram

                    If driver.GetContent("body").ToString.Contains("session is currently active") Then
                        driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If

                    If driver.GetContent("body").ToString.Contains("Login using OTP") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("Invalid Password") Then
                        GoTo NextAssesse
                    End If
                    If driver.GetContent("body").ToString.Contains("session is currently active") Then
                        driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                    End If

                    If driver.Url.Contains("welcomeScreen") Then
                        driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                    End If
                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop
                ' Waits for the "Loading" text to disappear before the page is used.
                Do While driver.GetContent("body").ToString.Contains("Loading")
                    If driver.DriverClose Then GoTo CloseProgram

                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop


                System.Threading.Thread.Sleep(100)
                ' Scrolls to the top before the nav item with the escaped id is clicked, followed
                ' by a button in an overlay found by absolute path.
                driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                System.Threading.Thread.Sleep(500)

                driver.PerformLinkByCssSelector("#navBar-\ 5")


                System.Threading.Thread.Sleep(500)
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button/span")
                System.Threading.Thread.Sleep(500)

                Do While driver.GetContent("body").ToString.Contains("Loading")
                    If driver.DriverClose Then GoTo CloseProgram

                    If driver.Url = "" Then Exit Sub
                    Application.DoEvents()
                Loop
                ' The dashboard text is only saved when the page lacks the no-records message, so
                ' an assessee without proceedings keeps any rows stored earlier.
                If Not driver.GetContent("body").ToString.Contains("No e-Proceedings records are found") Then
                    Dim StrF As String = driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                    SaveWorklistProceding(dtAssesseeTemp.Rows(i).Item("AssesseeNo").ToString, dtAssesseeTemp.Rows(i).Item("PAN").ToString, dtAssesseeTemp.Rows(i).Item("AssesseeName").ToString, StrF)
                    StrF = ""
                End If
                driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                Application.DoEvents()
                System.Threading.Thread.Sleep(400)
                ' A closed driver leaves the loop, and control falls through to CloseProgram,
                ' which disposes of it.
                If driver.DriverClose Then Exit For

                ' Opens the header profile menu and picks its third button. The code then waits
                ' first for the URL to leave sessionExpire and then for it to reach foportal.
                driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span")
                System.Threading.Thread.Sleep(500)

                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
                System.Threading.Thread.Sleep(500)

                Do
                    If driver.DriverClose Then GoTo CloseProgram

                Loop While driver.Url.Contains("sessionExpire")
                Do
                    If driver.DriverClose Then GoTo CloseProgram
                Loop Until driver.Url.Contains("foportal")
            End If
' Sits just before Next, so a GoTo here moves on to the following assessee.
NextAssesse:
        Next
' Every path except the empty-Url Exit Sub exits ends here, so the browser is disposed of.
CloseProgram:
        driver.DisposeForDriver()
    End Sub

    ''' <summary>
    ''' On Error Resume Next lets any failing line be skipped while the rest still run. The
    ''' assessee's proceedings are replaced by this single row.
    ''' </summary>
    Public Sub SaveWorklistProceding(ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String, ByVal WorklistAY As String, ByVal proceedingname As String, ByVal proceedingNotice As String, ByVal proceedingStatus As String)
        On Error Resume Next
        StrSql = "Delete from tblProceedings where AssesseeNo=" & AssesseeNo.ToString & " "
        Connect.RunSql(StrSql)
        ' Selecting after the delete yields an empty table that has the column layout, and the
        ' same query is handed to Connect.UpdateDataSet along with the added row.
        StrSql = "Select * from tblProceedings where AssesseeNo=" & AssesseeNo.ToString & ""
        Dim dttblproceedings As New DataTable
        dttblproceedings = Connect.GetTable(StrSql)
        Dim dr As DataRow = dttblproceedings.NewRow
        dr.Item("AssesseeNo") = AssesseeNo.ToString
        dr.Item("AssesseeName") = Name
        dr.Item("AssesseePAN") = PAN
        dr.Item("AY") = WorklistAY
        dr.Item("ProceedingName") = proceedingname
        dr.Item("Noticeus") = proceedingNotice
        dr.Item("ProceedingStatus") = proceedingStatus
        ' Columns without a value are stored as empty strings rather than left null.
        dr.Item("LimitationDt") = ""
        dr.Item("ClosureDt") = ""
        dr.Item("NoticeID") = ""
        dr.Item("ProceedingOpt") = ""
        dr.Item("Description") = ""
        dr.Item("Issueon") = ""
        dr.Item("DocumentID") = ""
        dr.Item("serveOn") = ""
        dr.Item("ResponceDt") = ""
        dttblproceedings.Rows.Add(dr)
        Connect.UpdateDataSet(StrSql, dttblproceedings)
    End Sub
    Public Sub SaveWorklistProceding(ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String, ByVal strF As String)
        Dim eproceedings As New List(Of clsE_ProceedingModule)
        ' Splitting on \n leaves any \r on each line, which is why the values below strip vbCr.
        Dim Arr As String() = Regex.Split(strF, "\n")
        Dim intSrial As Short
        intSrial = 0
        Dim AddItem As Boolean
        Dim eProceeding As New clsE_ProceedingModule
        For Each sLine As String In Arr
            If intSrial > 6 Then
                If Regex.IsMatch(sLine.ToString, "Proceeding Name :") Then
                    eProceeding.ProceedingName = Trim(Arr(intSrial + 1).ToString).Replace(vbCr, "").Replace(vbLf, "")
                End If
                If Regex.IsMatch(sLine.ToString, "Assessment Year :") Then
                    If intSrial > 13 Then
                        eproceedings.Add(eProceeding)
                        eProceeding = New clsE_ProceedingModule
                        AddItem = False
                    End If
                    eProceeding.AY = Trim(sLine.Replace("Assessment Year :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If
                If Regex.IsMatch(sLine.ToString, "Name of Assessee :") Then
                    eProceeding.AsseesseeName = Trim(Arr(intSrial + 1).ToString)
                End If
                ' Any line containing "PAN" matches, and the following line is taken as the PAN.
                If Regex.IsMatch(sLine.ToString, "PAN") Then
                    eProceeding.PAN = Trim(Arr(intSrial + 1).ToString)
                End If
                If Regex.IsMatch(sLine.ToString, "Proceeding Status") Then
                    eProceeding.ProceedingStatus = Trim(Arr(intSrial + 1).ToString)
                End If
                ' Both checks run, so the text after the label on the same line overwrites the
                ' next-line value. A label standing alone leaves NoticeUS empty.
                If Regex.IsMatch(sLine.ToString, "Notice u/s :") Then
                    eProceeding.NoticeUS = Trim(Arr(intSrial + 1).ToString)
                End If
                If Regex.IsMatch(sLine.ToString, "Notice u/s :") Then
                    eProceeding.NoticeUS = Trim(sLine.Replace("Notice u/s :", "").Replace(vbCr, "").Replace(vbLf, ""))
                End If
            End If
            intSrial = intSrial + 1
            ' On the last line, the record being built is stored only if a PAN was found; a record
            ' without a PAN is dropped.
            If Arr.Length = intSrial Then
                If Not (IsNothing(eProceeding.PAN)) Then
                    eproceedings.Add(eProceeding)
                End If

            End If

        Next

        ' The delete runs only when at least one record was parsed, so text with no records leaves
        ' the stored rows untouched.
        If eproceedings.Count > 0 Then
            StrSql = "Delete from tblProceedings where AssesseeNo=" & AssesseeNo.ToString & " "
            Connect.RunSql(StrSql)
            StrSql = "Select * from tblProceedings where AssesseeNo=" & AssesseeNo.ToString & ""
            Dim dttblproceedings As New DataTable
            dttblproceedings = Connect.GetTable(StrSql)

            For i As Short = 0 To eproceedings.Count - 1
                Dim dr As DataRow = dttblproceedings.NewRow
                dr.Item("AssesseeNo") = AssesseeNo.ToString
                dr.Item("AssesseeName") = eproceedings(i).AsseesseeName
                dr.Item("AssesseePAN") = eproceedings(i).PAN
                dr.Item("AY") = eproceedings(i).AY
                dr.Item("ProceedingName") = eproceedings(i).ProceedingName
                dr.Item("Noticeus") = eproceedings(i).NoticeUS
                dr.Item("ProceedingStatus") = eproceedings(i).ProceedingStatus
                dr.Item("LimitationDt") = ""
                dr.Item("ClosureDt") = ""
                dr.Item("NoticeID") = ""
                dr.Item("ProceedingOpt") = ""
                dr.Item("Description") = ""
                dr.Item("Issueon") = ""
                dr.Item("DocumentID") = ""
                dr.Item("serveOn") = ""
                dr.Item("ResponceDt") = ""
                dttblproceedings.Rows.Add(dr)
            Next
            Connect.UpdateDataSet(StrSql, dttblproceedings)
        End If
    End Sub
    ''' <summary>
    ''' Reads the table inside element ssss from whatever page the given driver shows, and replaces
    ''' this assessee's DemadStatus rows with it.
    ''' </summary>
    Public Sub SaveOutstandingDeemand(driver As DriverforAutomation, ByVal AssesseeNo As String, ByVal PAN As String, ByVal Name As String)
        Dim intrec = driver.GetCountByxPath("//*[@id='ssss']/table/tbody/tr")
        StrSql = "delete from DemadStatus where AssesseeNo=" & AssesseeNo.ToString & " "
        Connect.RunSql(StrSql)
        StrSql = "Select * from DemadStatus where AssesseeNo=" & AssesseeNo.ToString & ""
        Dim dtDemadStatus As New DataTable
        dtDemadStatus = Connect.GetTable(StrSql)
        Dim drw As DataRow


        ' Row 1 is taken as the header, so rows from 2 up to intrec are read, with columns 1 to 7
        ' mapped in order.
        For intCout = 2 To intrec
            Dim sDemandYear = ""
            Dim sSectionCode = ""
            Dim sDIN = ""
            Dim sDemandDate = ""
            Dim sDemandAmount = ""
            Dim suploadBy = ""
            Dim sRectifictionRights = ""
            sDemandYear = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[1]")
            sSectionCode = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[2]")
            sDIN = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[3]")
            sDemandDate = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[4]")
            sDemandAmount = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[5]")
            suploadBy = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[6]")
            sRectifictionRights = driver.GetStringbyPath("//*[@id='ssss']/table/tbody/tr[" & intCout.ToString & "]/td[7]")
            drw = dtDemadStatus.NewRow
            drw.Item("AssesseeNo") = AssesseeNo.ToString
            drw.Item("DemandYear") = sDemandYear
            drw.Item("SectionCode") = sSectionCode
            drw.Item("DIN") = sDIN
            ' CDate parses using the current culture and the result is stored as dd/MM/yyyy. Text
            ' that is not a date throws here before anything is saved.
            drw.Item("DemandDate") = CDate(sDemandDate).ToString("dd/MM/yyyy")
            drw.Item("DemandAmount") = sDemandAmount
            drw.Item("uploadBy") = suploadBy
            drw.Item("RectifictionRights") = sRectifictionRights
            drw.Item("AssesseeName") = Name
            drw.Item("AssesseePAN") = PAN
            dtDemadStatus.Rows.Add(drw)
        Next
        Connect.UpdateDataSet(StrSql, dtDemadStatus)
    End Sub
    ''' <summary>
    ''' Logs in with the first dtAssessee row, opens the prevalidation page through header menu item
    ''' 8, and fills the form from the active row of the bank grid.
    ''' </summary>
    Public Sub PreValidateBank()
        Dim driver As DriverforAutomation = New DriverforAutomation("Chrome")

        driver.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")

        driver.PerformScript("$('#pmgky').dialog('close');")
        System.Threading.Thread.Sleep(1000)
        driver.ClickOnCssClassMul_Link("sec_btn")

        If driver.GetContent("body").ToString.Contains("Session has expired!") Then
            driver.PerformLinkByCssSelector("[href*='LoginHome.html']")
        End If
        System.Threading.Thread.Sleep(1000)

        driver.PerformLinkByCssSelector("a.btn-login-with.bg2.m-b-10")

        Do Until driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
            If driver.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop
        driver.PerformsendKeysById("Login_userName", dtAssessee.Rows(0).Item("PAN").ToString)
        driver.PerformsendKeysById("Login_password", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Dim strf As String = driver.GetContent("body").ToString
        If driver.GetContent("body").ToString.Contains("Session has expired!") Then

        End If
        Do Until driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If driver.Url = "" Then Exit Sub
            If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                driver.PerformScript("backToDashboard();")
                Exit Do
            End If
            If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then Exit Do
            If driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") Then Exit Do

            Application.DoEvents()
        Loop
        System.Threading.Thread.Sleep(2000)


        Do While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID")
            Do While driver.CheckForControl("a[class='top']")
                driver.ClickByXpath("//*[@id='header']/div[2]/ul/li[8]/p/a")
                driver.PerformLinkByCssSelector("[href*='PrevalidateLink.html']")
                If driver.Url.Contains("PrevalidateLink.html") Then Exit Do
            Loop
        Loop

        Do While driver.Url.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID")
            Do While driver.CheckForControl("a[class='top']")
                driver.ClickByXpath("//*[@id='header']/div[2]/ul/li[8]/p/a")
                driver.PerformLinkByCssSelector("[href*='PrevalidateLink.html']")
                If driver.Url.Contains("PrevalidateLink.html") Then Exit Do
            Loop
        Loop

        Do Until driver.Url.Contains("PrevalidateLink.html")
            If driver.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop


        ' Grid columns used: 3 for the account number, 4 for the type, 8 for the IFSC and 1 for
        ' the branch. A grid type of "Savings" is sent as "Saving", and any other type is sent
        ' unchanged.
        Dim prevalidateBank = driver.PrevalidateBankAccount
        If prevalidateBank = True Then
            driver.PerformsendKeysById("PrevalidateBankDetails_ditRequest_bankAccountNumber",
                                       frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 3).Text)
            Dim bankType = frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 4).Text
            driver.PerformDropdownselectByTextById("PrevalidateBankDetails_bankAccountType",
                CStr(IIf(bankType = "Savings", "Saving", bankType)))

            driver.PerformsendKeysById("PrevalidateBankDetails_ditRequest_ifsc", frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 8).Text)
            driver.PerformsendKeysById("PrevalidateBankDetails_bankBranch", frmAssesseeIndex.sprBank_Sheet1.Cells(frmAssesseeIndex.sprBank_Sheet1.ActiveRowIndex, 1).Text)
            driver.PerformsendKeysById("PrevalidateBankDetails_ditRequest_mobileNumber", dtAssessee.Rows(0).Item("PAMobileNo").ToString)
        End If


        ' No submit is clicked; the driver is disposed of right after the fields are filled.
        driver.DisposeForDriver()
    End Sub
End Class
