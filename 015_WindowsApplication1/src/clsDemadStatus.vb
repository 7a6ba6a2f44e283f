' Signs each chosen assessee into the income-tax e-filing portal through a Chrome automation
' driver and opens the outstanding-demand page. Any listed demands go to PopulateDemand, which
' replaces that assessee's DemadStatus rows. Each step waits by polling page text or the URL, with
' sleeps and DoEvents. A login failure jumps to L1 and moves to the next assessee; a closed
' browser jumps to L0, which disposes the driver.
Imports System.Data.OleDb
Imports System.Threading
Imports System.Data.SqlClient

Public Class ClsDemadStatus

    ''' <summary>
    ''' DemandCase must be DemandALL, DemandGroup, DemandIndividual or DemandSelected; any other
    ''' value leaves dt empty, so the loop does nothing but the browser is still started and
    ''' disposed.
    ''' </summary>
    Public Sub OutStandingDemand(ByVal DemandCase As String)
        Dim dt As New DataTable
        Dim AssStart As Integer = 0
        Select Case DemandCase
            Case "DemandALL"
                ' Resumes after the ListUpdateUpto setting: a KeyValue of 120 limits the list to
                ' assessees numbered above 120. This list and the group list skip assessees with
                ' no portal password or with DemadStatus rows already stored.
                If dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length > 0 And AssStart = 0 Then AssStart = dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0).Item("KeyValue")

                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus) and AssesseeNo>" & AssStart.ToString & " order by AssesseeNo"
                dt = Connect.GetTable(StrSql)
            Case "DemandGroup"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where eFilePwd <> '' and Assessee_Group='" & frmAssesseeIndex.cboGroup.Text.Replace("'", "''") & "' and AssesseeNo not in (Select Distinct AssesseeNo from DemadStatus)"
                dt = Connect.GetTable(StrSql)
            Case "DemandIndividual"
                dt = dtAssessee.Copy()
            Case "DemandSelected"
                StrSql = "select AssesseeNo,PAN,eFilePwd,AssesseeName from AssesseeInfo where AssesseeNo=" & Val(frmDemandStatus.sprDemandstatus_Sheet1.Cells(frmDemandStatus.sprDemandstatus_Sheet1.ActiveRowIndex, 2).Value).ToString & ""
                dt = Connect.GetTable(StrSql)
        End Select

        ' Fetches no rows, only the DemadStatus columns, as long as no record has AssesseeNo -1;
        ' PopulateDemand adds new rows to this empty table.
        StrSql = "Select * from DemadStatus where AssesseeNo=-1"
        Dim Demand = Connect.GetTable(StrSql)

        Dim Driver As New DriverforAutomation("Chrome")
        Dim RowCntr As Integer = 0
        Dim LoginUrl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        For i = RowCntr To dt.Rows.Count - 1
            AssStart = Val(dt.Rows(i).Item("AssesseeNo").ToString)
            Connect.WorkDoneTriggered("eDemand", AssStart, strAY)
            Thread.Sleep(800)
            Driver.Navigate(LoginUrl)
            ' If the portal shows a logout confirmation left by an earlier session, clicks its
            ' first button, waits until the URL leaves sessionExpire, and reloads the login page
            ' before checking again.
            Do While Driver.GetContent("body").ToString.Contains("Are you sure you want to Logout?") = True
                Thread.Sleep(500)
                Driver.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                Do While Driver.Url().Contains("sessionExpire")
                Loop
                Driver.Navigate(LoginUrl)
            Loop
            System.Windows.Forms.Application.DoEvents()
            Driver.WaitForElementById("panAdhaarUserId", 30)
            Thread.Sleep(100)
            Driver.ClickById("panAdhaarUserId")
            Driver.PerformsendKeysById("panAdhaarUserId", dt.Rows(i).Item("PAN").ToString)
            Driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
            ' Polls after the PAN is submitted until the password page loads; an unknown PAN,
            ' OTP-only login, locked or deactivated account, or empty field skips this assessee
            ' via L1.
            Do
                If Driver.DriverClose() = True Then GoTo L0
                If Driver.GetContent("body").ToString.Contains("PAN does not exist") = True Then GoTo L1
                If Driver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") = True Then GoTo L1
                If Driver.GetContent("body").ToString.Contains("Your e-filing account has been locked") = True Then GoTo L1
                If Driver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") = True Then GoTo L1
                If Driver.GetContent("body").ToString.Contains("This is a Mandatory Field") = True Then GoTo L1
                System.Windows.Forms.Application.DoEvents()
            Loop Until Driver.Url.Contains("password")
            Thread.Sleep(400)
            Driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
            Thread.Sleep(500)

            Driver.PerformsendKeysById("loginPasswordField", dt.Rows(i).Item("eFilePwd").ToString)
            Thread.Sleep(1500)

            Driver.SelectAndSendEnterkey("loginPasswordField")
            Thread.Sleep(500)
            ' Polls until the dashboard, dismissing the active-session popup and the welcome
            ' screen; password, authentication, OTP-only and empty-field messages skip to L1.
            Do Until Driver.Url.Contains("dashboard")
                If Driver.GetContent("body").ToString.Contains("session is currently active") = True Then Driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                If Driver.GetContent("body").ToString.Contains("Invalid Password") = True Or
                    Driver.GetContent("body").ToString.Contains("Request is not authenticated") = True Then
                    GoTo L1
                End If
                If Driver.GetContent("body").ToString.Contains("Login using OTP") = True Then
                    GoTo L1
                End If
                If Driver.GetContent("body").ToString.Contains("This is a Mandatory Field.") = True Then
                    GoTo L1
                End If
                If Driver.GetContent("body").ToString.Contains("session is currently active") = True Then Driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")

                If Driver.Url.Contains("welcomeScreen") = True Then Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                System.Windows.Forms.Application.DoEvents()
            Loop
            Do While Driver.GetContent("body").ToString.Contains("Loading") = True
                If Driver.Url() = "" Then Exit Sub
                System.Windows.Forms.Application.DoEvents()
                If Driver.DriverClose() = True Then Exit Sub
            Loop
            Thread.Sleep(100)

            Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            Thread.Sleep(200)
            ' Opens the Pending Actions menu and picks the entry leading to the outstanding-demand
            ' page, then waits below for that URL and for loading to finish.
            Driver.PerformLinkByCssSelector("//*[@id='Pending Actions']")

            Driver.ClickByXpath("//*[@id='Pending Actions']/span")
            Thread.Sleep(200)
            Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button")
            Thread.Sleep(300)

            Do While Driver.Url.Contains("response-to-outstanding-demand/master") = False
                System.Windows.Forms.Application.DoEvents()
            Loop
            Do While Driver.GetContent("body").ToString.Contains("Loading") = True
                System.Windows.Forms.Application.DoEvents()
                If Driver.DriverClose() = True Then Exit Sub
            Loop

            Thread.Sleep(300)
            ' When no demand is listed nothing is written, so any DemadStatus rows already stored
            ' for this assessee stay as they were.
            If Driver.GetContent("body").ToString.Contains("No records of outstanding demand found") = True Then

            Else
                ' The returned string is used by PopulateDemand as a file path whose contents hold
                ' the demand list text.
                Dim DemandArray As String = Driver.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard/app-response-to-outstanding-demand/div/app-master/div/div[1]/div[3]/div")
                Thread.Sleep(300)
                PopulateDemand(dt.Rows(i).Item("AssesseeNo").ToString, dt.Rows(i).Item("PAN").ToString, dt.Rows(i).Item("AssesseeName").ToString, Demand, DemandArray)
                Thread.Sleep(100)


            End If


            Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
            System.Windows.Forms.Application.DoEvents()
            Thread.Sleep(400)

            'Logout
            Driver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]")
            Thread.Sleep(400)
            Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
            Thread.Sleep(500)
            Driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div/div[2]/div[2]/div/div[1]/button")
            Thread.Sleep(500)
            ' After the header menu and confirmation clicks, waits until the URL leaves
            ' sessionExpire and is back on a foservices page, so the next assessee starts from the
            ' portal; a closed browser ends the run.
            Do While Driver.Url().Contains("sessionExpire")
                If Driver.DriverClose() = True Then GoTo L0

            Loop
            Do While Driver.Url().Contains("foservices") = False
                If Driver.DriverClose() = True Then GoTo L0
            Loop
' Failed logins land here without logging out; the next pass's Navigate meets any session left
' open in the logout-popup loop at the top.
L1:
        Next
L0:
        Thread.Sleep(500)
        Driver.DisposeForDriver()
    End Sub
    ''' <summary>
    ''' Turns the saved demand text into rows for one assessee: deletes its stored DemadStatus rows,
    ''' fills one row per Demand Reference No from labelled lines, then saves via
    ''' Connect.UpdateDataSet. On Error Resume Next silently skips any failing step, such as a
    ''' missing file or a neighbour index past the array end.
    ''' </summary>
    Public Function PopulateDemand(strAss As Long, strPAN As String, strAName As String, dtDemandSt As DataTable, strFile As String)
        On Error Resume Next
        Dim NewRow As DataRow

        strFile = My.Computer.FileSystem.ReadAllText(strFile)

        Dim lines() = System.Text.RegularExpressions.Regex.Split(strFile, vbLf)
        Dim i As Int16 = 0
        StrSql = "Delete from DemadStatus where AssesseeNo='" & strAss.ToString & "'"
        Connect.RunSql(StrSql)
        If Not lines Is Nothing Then
            For Each line As String In lines
                If i > 1 Then
                    If line.StartsWith("Demand Reference No:") Then
                        NewRow = dtDemandSt.NewRow
                        NewRow("AssesseeNo") = strAss
                        NewRow("AssesseeName") = strAName
                        NewRow("AssesseePAN") = strPAN
                        NewRow("DIN") = Trim(lines(i + 1).ToString)
                    End If
                    If line.StartsWith("Assessment Year") Then NewRow("DemandYear") = Trim(line.Split(":")(1))
                    If line.StartsWith("Date of Demand Raised") Then
                        If IsDate(Trim(lines(i - 1).ToString)) Then NewRow("DemandDate") = CDate(Trim(lines(i - 1).ToString)).ToString("dd/MM/yyyy")
                    End If

                    If line.StartsWith("Section Code") Then NewRow("SectionCode") = Trim(line.Split(":")(1))
                    If line.StartsWith("Outstanding Demand Amount") Then
                        NewRow("DemandAmount") = Trim(lines(i + 1).ToString)
                    End If
                    If line.StartsWith("Accrued Interest") Then NewRow("AccruedInt") = Trim(lines(i + 1).ToString)
                    If line.StartsWith("Pending Payment") Then
                        NewRow("PendingPayment") = Trim(lines(i + 2).ToString)
                    End If
                    If line.StartsWith("Response Type") Then
                        NewRow("ResponceType") = Trim(line.Split(":")(1))
                    End If
                    ' AO Response Date is tested first because it also starts with AO Response;
                    ' the ElseIf keeps the date line out of uploadBy.
                    If line.StartsWith("AO Response Date") Then
                        NewRow("DateofService") = Trim(line.Split(":")(1))
                    ElseIf line.StartsWith("AO Response") Then
                        NewRow("uploadBy") = Trim(line.Split(":")(1))
                    End If


                    If line.StartsWith("Rectification Rights") Then NewRow("RectifictionRights") = Trim(line.Split(":")(1))
                    If line.StartsWith("Mode of Service") Then NewRow("ModeofService") = Trim(line.Split(":")(1))

                End If
                ' Runs for every line; adding a Nothing row or one already in the table fails and
                ' is skipped, so each row is added once and later assignments still change that
                ' same row.
                dtDemandSt.Rows.Add(NewRow)
                i = i + 1
            Next
            StrSql = "Select * from DemadStatus where AssesseeNo=-1"
            Connect.UpdateDataSet(StrSql, dtDemandSt)
        End If
    End Function

End Class
