' Drives a browser through DriverforAutomation to sign in to the income-tax e-filing portal for
' one or many assessees. It copies the text of the filed-return and filed-forms pages and turns
' that text into rows of ReturnInfo, ReturnInfo25 and AuditReportInfo, or into the return and
' audit grids of frmAssesseeIndex. The batch methods walk an AssesseeInfo query in AssesseeNo
' order and store a resume point in application settings before each assessee. The AllAssessee
' parsers save one record each time a "Download JSON" line closes it. The grid parsers are
' followed by a Save method that copies the grid rows. SaveAcknowledgment downloads an
' acknowledgment PDF, and fswAck_Created moves it into the shared folder.
Imports MySql.Data.MySqlClient
Imports System.Text.RegularExpressions
Public Class clsReturnFileDetails
    ''' <summary>
    ''' Watches the Download folder under the startup path. SaveAcknowledgment sets its path and
    ''' hooks its Created event to fswAck_Created, so a new file landing there triggers the move
    ''' into the shared acknowledgment folder.
    ''' </summary>
    Public fswAck As New IO.FileSystemWatcher
    ''' <summary>
    ''' Appended to the acknowledgment file name built in fswAck_Created. A value left as Nothing
    ''' joins as empty text, so the name then ends with the assessment year, before " Revised.pdf"
    ''' or ".pdf".
    ''' </summary>
    Public FileNo As String
    ''' <summary>
    ''' Copied from SaveAcknowledgment's blnRevised argument. It is read later by fswAck_Created,
    ''' which may run from the watcher event, to choose the " Revised.pdf" file name and the Open
    ''' Ack (R) label instead of the original ones.
    ''' </summary>
    Public blnR As Boolean
    ''' <summary>
    ''' Batch pass over assessees. For each row it logs in with the stored PAN and password, opens
    ''' the ITR status page, and copies its text to PopulateReturnFileDtlsAllAssessee for parsing
    ''' and saving. It then logs out before moving on, and closes the browser once the loop ends.
    ''' </summary>
    Public Sub ReturnFileDetailsAll18Aug2018(ByVal strAssNo As String)
        ' With On Error Resume Next a statement that throws is skipped and the next one runs. A
        ' failed click, page read or database call therefore does not stop the batch.
        On Error Resume Next
        ' Resume point: the highest AssesseeNo already started. Only rows above it are processed.
        Dim dbAssesseeNo As Long
        Dim strRefNo As String
        Dim strFY As String
        Dim dbNRI = 1

        ' dbAssesseeNo was just declared, so the = 0 test always holds here. The stored
        ' ListUpdateUpto value, when the key exists, becomes the starting point. For example, a
        ' stored 240 means every row up to and including AssesseeNo 240 is passed over.
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length = 0 And dbAssesseeNo = 0 Then
            dbAssesseeNo = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0)("KeyValue"))
        End If

        Dim dr As DriverforAutomation
        ' Only "FireFox" gets its own driver. "Chrome", "Edge", any other value and a missing
        ' DefaultWebBrowser key all start Chrome.
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        ' With an id list, the query keeps only listed assessees that have an IncomeHeads row for
        ' the current strAY. The resume point is set back to 0 so every listed assessee is
        ' processed whatever checkpoint was stored. With no list, every assessee with a non-empty
        ' PAN and e-filing password is taken.
        If strAssNo <> "" Then
            ' SqlSafeIdList drops everything except digits and commas before the list is placed
            ' inside IN (...). For example, "12, 15;x" becomes "12,15".
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & SqlSafeText(strAY.ToString) & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & SqlSafeIdList(strAssNo) & ") ORDER BY AssesseeNo"
            dbAssesseeNo = 0
        Else
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If


        strRefNo = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        ' strRefNo is the login page. Every assessee starts from it, and the logout-popup loop
        ' below returns to it.
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' Compute gives the largest AssesseeNo in the result. When the checkpoint has already
            ' reached it (say checkpoint 240 and maximum 240), no row would pass the > test. The
            ' user is asked whether to restart from 0 or leave without doing anything.
            If dbAssesseeNo >= dt.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    dbAssesseeNo = 0
                Else
                    Exit Sub
                End If
            End If
            ' The ascending ORDER BY lets the checkpoint only grow as rows are visited, so the >
            ' test below picks up exactly where an earlier run stopped.
            For intCtr As Integer = 0 To dt.Rows.Count - 1
                ' Rows whose HideStatus reads as 1 are passed over without touching the
                ' checkpoint.
                If Not Val(dt.Rows(intCtr)("HideStatus").ToString) = 1 Then
                    If Val(dt.Rows(intCtr)("AssesseeNo").ToString) > dbAssesseeNo Then
                        ' The text of the AssesseeNo column is converted to Long on assignment,
                        ' which makes it the new checkpoint for both the skip test and the saved
                        ' setting.
                        dbAssesseeNo = dt.Rows(intCtr)("AssesseeNo").ToString
                        ' Reports progress for this assessee and assessment year under the "Return
                        ' Details" label.
                        WorkDoneTriggered("Return Details", dbAssesseeNo, strAY)
                        If strAssNo = "" Then
                            ' The checkpoint is written before logging in, and only when running
                            ' over the whole list. An assessee whose run is interrupted midway is
                            ' therefore counted as done on the next whole-list run.
                            AddUpdateApplicationSetting("ListUpdateUpto", dbAssesseeNo.ToString)
                        End If
                        ' Short pause before each navigation so the previous assessee's logout can
                        ' settle before the login page is requested.
                        Threading.Thread.Sleep(600)
                        dr.Navigate(strRefNo)
                        ' A leftover logout confirmation from an earlier session blocks the login
                        ' form. The loop confirms it, waits until the URL no longer mentions
                        ' sessionExpire, then reloads the login page and checks again.
                        Do While dr.GetContent("body").ToString.Contains("Are you sure you want to Logout?")
                            Threading.Thread.Sleep(500)
                            dr.ClickByXpath("//*[@id='securityReasonPopup']/div/div/div[3]/button[1]")
                            ' Busy-waits with no pause and no exit test, so it holds the thread
                            ' until the browser leaves the session-expired URL.
                            Do While dr.Url.Contains("sessionExpire")
                            Loop
                            Threading.Thread.Sleep(400)
                            dr.Navigate(strRefNo)

                        Loop
                        Application.DoEvents()
                        ' Waits for the PAN / user-id box to exist, with 30 as the limit, before
                        ' clicking and typing into it.
                        dr.WaitForElementById("panAdhaarUserId", 30)
                        Threading.Thread.Sleep(100)
                        dr.ClickById("panAdhaarUserId")
                        ' Types the assessee's PAN from the query row, not from the shared
                        ' dtAssessee.
                        dr.PerformsendKeysById("panAdhaarUserId", dt.Rows(intCtr)("PAN").ToString)
                        ' Presses the continue button of the first login step, which moves the
                        ' portal to the password page when the PAN is accepted.
                        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                        ' Polls until the URL reaches the password page. Each portal message
                        ' listed below means this assessee cannot log in with a password, so
                        ' control jumps to NextAssessee and the loop takes the next row.
                        Do
                            ' A closed browser leaves the assessee loop entirely, falling through
                            ' to the dispose and quit calls after it.
                            If dr.DriverClose Then Exit For
                            If dr.GetContent("body").ToString.Contains("This is a Mandatory Field") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Login using OTP") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("PAN does not exist") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then
                                GoTo NextAssessee
                            ElseIf dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/login/password")

                        Threading.Thread.Sleep(500)
                        ' Ticks the password-page checkbox before the password is typed, then
                        ' waits briefly between each step so the page can react.
                        dr.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
                        Threading.Thread.Sleep(500)
                        dr.PerformsendKeysById("loginPasswordField", dt.Rows(intCtr)("eFilePwd").ToString)
                        Threading.Thread.Sleep(1500)
                        ' Submits twice over, by pressing Enter in the field and then clicking the
                        ' login button. Whichever the page accepts moves it on.
                        dr.SelectAndSendEnterkey("loginPasswordField")
                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
                        ' Polls until the dashboard URL appears, clearing the two interstitials on
                        ' the way. In this method an invalid password, an empty mandatory field or
                        ' an empty URL ends the whole run rather than skipping the assessee.
                        Do Until dr.Url.Contains("dashboard")
                            If dr.GetContent("body").ToString.Contains("session is currently active") Then
                                ' When the portal reports another active session, clicks the
                                ' second button of its max-attempts popup and keeps polling.
                                dr.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                            End If
                            If dr.Url.Contains("welcomeScreen") Then
                                ' The first-login welcome screen is dismissed with its first
                                ' button so the dashboard can load.
                                dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                            End If
                            If dr.GetContent("body").ToString.Contains("Invalid Password") Then
                                Exit Sub
                            End If
                            If dr.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                                Exit Sub
                            End If
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop


                        Threading.Thread.Sleep(500)

                        ' Scrolls to the top so the navigation bar items are in view before they
                        ' are clicked.
                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                        Threading.Thread.Sleep(500)
                        ' Opens the e-File menu, its second top-level item, and the first
                        ' sub-entry, with half-second pauses for each menu to render.
                        dr.ClickByXpath("//*[@id='e-File']/span")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")

                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")

                        Threading.Thread.Sleep(500)
                        ' Waits for the dashboard URL. Only a closed browser ends this wait; there
                        ' is no empty-URL check here.
                        Do
                            If dr.DriverClose Then Exit For
                        Loop Until dr.Url.Contains("https://eportal.incometax.gov.in/iec/foservices/#/dashboard")
                        ' Waits while the page body still shows "Loading". A closed browser leaves
                        ' the assessee loop, and an empty URL ends the method.
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.DriverClose Then Exit For
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop

                        Threading.Thread.Sleep(100)
                        ' The button is chosen from the status of dtAssessee's first row. The
                        ' "AOP(Trust)" branch and the final Else click the same element, so only a
                        ' Company status picks the third entry.
                        If dtAssessee.Rows(0)("status").ToString.Contains("Company") Then
                            dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button/span")
                        ElseIf dtAssessee.Rows(0)("status").ToString.Contains("AOP(Trust)") Then
                            dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                        Else
                            dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button/span")
                        End If
                        Application.DoEvents()

                        ' Waits until the ITR status page is shown, with the same closed-browser
                        ' and empty-URL exits as above.
                        Do
                            If dr.DriverClose Then Exit For

                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("itrStatus")
                        Threading.Thread.Sleep(700)

                        ' Opens the filter select on the ITR status page and picks its fourth
                        ' option, so the listing shown before the text is copied depends on that
                        ' option.
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                        Threading.Thread.Sleep(500)
                        ' GetArrayByxPath returns the text of the whole dashboard element.
                        ' PopulateReturnFileDtlsAllAssessee splits that text into lines and saves
                        ' one ReturnInfo25 row per record.
                        Dim strC12 As String = dr.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                        ' PopulateReturnFileDtlsAllAssessee and SaveReturnDetailsAll use no field
                        ' of the instance, so a fresh object gives the same result as this one.
                        Dim obj As New clsReturnFileDetails
                        ' The AssesseeNo comes from the query row, so the saved rows belong to the
                        ' assessee being looped, not to the shared intAssesseeNo.
                        obj.PopulateReturnFileDtlsAllAssessee(strC12, Val(dt.Rows(intCtr)("AssesseeNo").ToString))
                        Threading.Thread.Sleep(500)

                        ' Scrolls back to the top and opens the header's profile menu, then takes
                        ' its third button to log out before the next assessee.
                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button/span/span[1]/span[1]")
                        Threading.Thread.Sleep(500)

                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]/span")
                        Threading.Thread.Sleep(500)

                        ' Waits out the session-expired page and then for a URL containing
                        ' "foportal", which ends this assessee's cycle.
                        Do
                            If dr.DriverClose Then Exit For
                        Loop While dr.Url.Contains("sessionExpire")

                        Do
                            If dr.DriverClose Then Exit For
                        Loop Until dr.Url.Contains("foportal")

                    End If
                End If
' The label sits just before Next, so a GoTo here skips the rest of the current assessee and the
' loop carries on with the following row.
NextAssessee:
            Next
        End If

        ' Reached after the loop ends or a closed browser leaves it. Both dispose and quit are
        ' called on the driver.
        dr.DisposeForDriver()
        dr.QuitForDriver()
    End Sub
    ''' <summary>
    ''' Batch pass that logs each assessee in and opens the filed-forms page. It searches for an
    ''' audit form and opens the match, then copies the page text. When the shared assessee is
    ''' unchanged, it saves the audit grid through SaveAuditReportDetails before logging out.
    ''' </summary>
    Public Sub AuditReportFileDetailsAll(ByVal strAssNo As String)
        On Error Resume Next
        Dim dbAssesseeNo As Long
        Dim strRefNo As String
        Dim strFY As String
        ' Snapshot of the shared intAssesseeNo taken at the start. It is later compared with the
        ' current value to decide whether the grid-based save may run.
        Dim intAssesseeEfilingNo As Long = intAssesseeNo
        Dim dbNRI = 1
        ' The same checkpoint pattern as the return pass, reading the shared ListUpdateUpto key.
        ' Both passes therefore move one resume point.
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length = 0 And dbAssesseeNo = 0 Then
            dbAssesseeNo = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0)("KeyValue"))

        End If


        Dim dr As DriverforAutomation
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        If strAssNo <> "" Then
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & SqlSafeText(strAY.ToString) & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & SqlSafeIdList(strAssNo) & ") ORDER BY AssesseeNo"
            dbAssesseeNo = 0
        Else
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If


        strRefNo = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            If dbAssesseeNo >= dt.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    dbAssesseeNo = 0
                Else
                    Exit Sub
                End If
            End If
            For intCtr As Integer = 0 To dt.Rows.Count - 1
                If Not Val(dt.Rows(intCtr)("HideStatus").ToString) = 1 Then
                    If Val(dt.Rows(intCtr)("AssesseeNo").ToString) > dbAssesseeNo Then
                        dbAssesseeNo = dt.Rows(intCtr)("AssesseeNo").ToString
                        ' Progress is reported under the "Return Details" label even though this
                        ' pass reads audit forms.
                        WorkDoneTriggered("Return Details", dbAssesseeNo, strAY)
                        If strAssNo = "" Then
                            AddUpdateApplicationSetting("ListUpdateUpto", dbAssesseeNo.ToString)
                        End If
                        Threading.Thread.Sleep(600)
                        dr.Navigate(strRefNo)
                        ' Clears a leftover logout confirmation. Two XPaths are tried for the same
                        ' button because only one may exist; the failing click is skipped under
                        ' Resume Next.
                        Do While dr.GetContent("body").ToString.Contains("Are you sure you want to Logout?")

                            Threading.Thread.Sleep(500)
                            dr.ClickByXpath("//*[@id='securityReasonPopup]/div/div/div[3]/button[1]")
                            dr.ClickByXpath("/html/body/app-root/div[2]/div/div/div[3]/button[1]")
                            Do While dr.Url.Contains("sessionExpire")
                            Loop
                            Threading.Thread.Sleep(400)
                            dr.Navigate(strRefNo)

                        Loop
                        Application.DoEvents()
                        dr.WaitForElementById("panAdhaarUserId", 30)
                        Threading.Thread.Sleep(100)
                        dr.ClickById("panAdhaarUserId")
                        dr.PerformsendKeysById("panAdhaarUserId", dt.Rows(intCtr)("PAN").ToString)
                        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                        ' Unlike the return pass, this poll stops on any URL containing "password"
                        ' and has no empty-URL exit.
                        Do
                            If dr.DriverClose Then Exit For
                            If dr.GetContent("body").ToString.Contains("This is a Mandatory Field") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Login using OTP") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("PAN does not exist") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then
                                GoTo NextAssessee
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("password")
                        ' Ticks the password checkbox, types the stored password, presses Enter
                        ' and then clicks the login button's inner span to submit.
                        dr.ClickByXpath("//*[@id='passwordCheckBox']/div/div")


                        Threading.Thread.Sleep(100)

                        dr.PerformsendKeysById("loginPasswordField", dt.Rows(intCtr)("eFilePwd").ToString)
                        Threading.Thread.Sleep(100)
                        dr.SelectAndSendEnterkey("loginPasswordField")




                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span/span[1]")
                        ' Polls until the dashboard appears. Here a login error, including
                        ' "Request is not authenticated" and the portal's generic failure text,
                        ' skips only this assessee instead of ending the run.
                        Do
                            If dr.DriverClose Then Exit For
                            If dr.GetContent("body").ToString.Contains("Login using OTP") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Invalid Password") Or dr.GetContent("body").ToString.Contains("Request is not authenticated") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Something seems to have gone wrong while") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("session is currently active") Then
                                ' Another active session is overridden by clicking the popup's
                                ' second button. The welcome screen is dismissed in the same poll.
                                dr.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                            ElseIf dr.Url.Contains("welcomeScreen") Then
                                dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("dashboard")


                        ' A second logout-confirmation check after reaching the dashboard. It
                        ' tries both popup button paths plus the element with id
                        ' normal-button-primary, then reloads the login page.
                        Do While dr.GetContent("body").ToString.Contains("Are you sure you want to Logout?")

                            Threading.Thread.Sleep(500)
                            dr.ClickByXpath("//*[@id='securityReasonPopup]/div/div/div[3]/button[1]")
                            Threading.Thread.Sleep(100)
                            dr.ClickByXpath("/html/body/app-root/div[2]/div/div/div[3]/button[1]")
                            dr.ClickById("normal-button-primary")
                            Do While dr.Url.Contains("sessionExpire")
                            Loop
                            Threading.Thread.Sleep(400)
                            dr.Navigate(strRefNo)

                        Loop
                        ' Waits out the "Loading" text; a closed browser leaves the assessee loop.
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.DriverClose Then Exit For
                            Application.DoEvents()
                        Loop
                        Threading.Thread.Sleep(500)
                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                        Threading.Thread.Sleep(700)
                        ' Walks the e-File menu to the filed-forms view, going through the second
                        ' top-level item, the second sub-entry and its button.
                        dr.ClickByXpath("//*[@id='e-File']/span")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
                        Threading.Thread.Sleep(500)

                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                        Threading.Thread.Sleep(500)

                        dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")


                        ' Here a closed browser ends the whole method, not just the loop.
                        Do
                            If dr.DriverClose Then Exit Sub
                        Loop Until dr.Url.Contains("viewFiledForms")
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If dr.DriverClose Then Exit Sub
                        Loop
                        ' Tries form codes in a fixed order: 3CA, 3CB, 10B, 29B, 10BB, 29C, 3CEB.
                        ' Each code is typed into the search box and Enter is fired. The first
                        ' code for which nomatchfound is False jumps to AckpageOK.
                        Threading.Thread.Sleep(1000)
                        dr.PerformsendKeysById("searchFiledForm", "3CA")
                        dr.EnterKeyFire("searchFiledForm")
                        ' On no match the typed code is erased with one backspace per character. A
                        ' three-letter code needs three, so the box is empty before the next code
                        ' is typed.
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")

                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "3CB")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "10B")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "29B")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        ' "10BB" has four characters, so four backspaces are sent instead of
                        ' three.
                        dr.PerformsendKeysById("searchFiledForm", "10BB")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "29C")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        ' 3CEB is the last code tried here. If it also finds nothing, the method
                        ' ends for all remaining assessees.
                        dr.PerformsendKeysById("searchFiledForm", "3CEB")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            Exit Sub
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        Else
                            dr.PerformsendKeysById("searchFiledForm", "10BD")
                            dr.EnterKeyFire("searchFiledForm")
                            If dr.nomatchfound Then
                                Exit Sub
                            ElseIf dr.nomatchfound = False Then
                                GoTo AckpageOK
                            End If
                            Threading.Thread.Sleep(500)

                        End If
' Reached once one of the form codes finds a match in the filed-forms list.
AckpageOK:
                        Threading.Thread.Sleep(1500)
                        ' Opens the matched form's entry and waits for its "Loading" text to clear
                        ' before reading the page.
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If dr.DriverClose Then Exit Sub
                        Loop
                        Threading.Thread.Sleep(300)
                        ' Scrolls 1500 pixels down so the paginator at the bottom of the list can
                        ' be clicked.
                        dr.PerformScript("window.scrollBy(0,1500)")
                        Threading.Thread.Sleep(100)
                        ' Opens the paginator's page-size select and takes its fourth option, then
                        ' repeats the pick, so more filed forms show before the text is copied.
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")
                        Threading.Thread.Sleep(300)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")

                        Threading.Thread.Sleep(300)
                        dr.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span")

                        Threading.Thread.Sleep(400)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")


                        Threading.Thread.Sleep(300)
                        ' Copies the text of the dashboard after the page size was changed.
                        Dim str55CA As String = dr.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")

                        dr.DisposeForDriver()
                        ' The grid-based save runs only while the shared intAssesseeNo still
                        ' equals the value captured at the start. SaveAuditReportDetails writes
                        ' the rows held in the sprAuditReport grid for that assessee.
                        If intAssesseeNo = intAssesseeEfilingNo Then
                            Dim obj As New clsReturnFileDetails
                            obj.SaveAuditReportDetails()
                        End If
                        Threading.Thread.Sleep(500)
                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)
                        ' Logs out through the header menu, trying several button paths in turn.
                        ' The popup confirm and the logout-page button are clicked as well; clicks
                        ' that do not match are skipped under Resume Next.
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-header/div[1]/div/div/div/div[5]/div/div[2]/div[3]/div/button")
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/div/button[3]")
                        Threading.Thread.Sleep(200)
                        dr.ClickByXpath("//*[@id='mat-menu-panel-20']/div/div/button[3]")
                        Threading.Thread.Sleep(200)
                        dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/app-root/div[2]/div/div/div[3]/button[1]")
                        Threading.Thread.Sleep(200)
                        dr.ClickById("normal-button-primary")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div[1]/div/div[2]/div/div[1]/button")
                        Threading.Thread.Sleep(500)
                    End If
                End If
' As in the return pass, a GoTo here abandons the current assessee and continues with the next
' row.
NextAssessee:
            Next
        End If
        dr.DisposeForDriver()

    End Sub


    ''' <summary>
    ''' Combined batch pass. For each assessee it logs in, reads the ITR status page and saves it
    ''' through PopulateReturnFileDtlsAllAssessee. It then opens the filed-forms page, searches for
    ''' an audit form and saves the match through PopulateAuditReportFileDtlsAllAssessee. It returns
    ''' to the portal home page between assessees.
    ''' </summary>
    Public Sub ReturnFileDetailsAll(ByVal strAssNo As String, Optional ByVal strUpdate As Boolean = False)
        On Error Resume Next
        Dim dbAssesseeNo As Long
        Dim strRefNo As String
        Dim strFY As String
        ' Snapshot of the shared intAssesseeNo. Both saves below run only while it is unchanged.
        Dim intAssesseeEfilingNo As Long = intAssesseeNo
        Dim dbNRI = 1
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'").Length = 0 And dbAssesseeNo = 0 Then
            dbAssesseeNo = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='ListUpdateUpto'")(0)("KeyValue"))

        End If


        Dim dr As DriverforAutomation
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        If strAssNo <> "" Then
            StrSql = "select A.AssesseeNo,A.PAN,A.eFilePwd from AssesseeInfo as A,IncomeHeads as I where A.PAN<>'' AND A.eFilePwd<>'' and I.AY='" & SqlSafeText(strAY.ToString) & "'AND A.AssesseeNo=I.AssesseeNo and A.AssesseeNo in (" & SqlSafeIdList(strAssNo) & ") ORDER BY AssesseeNo"
            dbAssesseeNo = 0
        Else
            StrSql = "select AssesseeNo,PAN,eFilePwd from AssesseeInfo where PAN<>'' AND eFilePwd<>'' ORDER BY AssesseeNo"
        End If


        strRefNo = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim dt As DataTable = GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            If dbAssesseeNo >= dt.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee Information Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    dbAssesseeNo = 0
                Else
                    Exit Sub
                End If
            End If
            For intCtr As Integer = 0 To dt.Rows.Count - 1
                If Not Val(dt.Rows(intCtr)("HideStatus").ToString) = 1 Then
                    If Val(dt.Rows(intCtr)("AssesseeNo").ToString) > dbAssesseeNo Then
                        dbAssesseeNo = dt.Rows(intCtr)("AssesseeNo").ToString
                        WorkDoneTriggered("Return Details", dbAssesseeNo, strAY)
                        If strAssNo = "" Then
                            AddUpdateApplicationSetting("ListUpdateUpto", dbAssesseeNo.ToString)
                        End If
                        Threading.Thread.Sleep(600)
                        dr.Navigate(strRefNo)

                        ' A single check rather than a loop. If the logout confirmation is
                        ' present, both popup button paths are tried. If the portal then shows its
                        ' logged-out message, its button is pressed to return to the login form.
                        If dr.GetContent("body").ToString.Contains("Are you sure you want to Logout?") Then
                            Threading.Thread.Sleep(500)
                            dr.ClickByXpath("//*[@id='securityReasonPopup]/div/div/div[3]/button[1]")
                            Threading.Thread.Sleep(500)
                            dr.ClickByXpath("/html/body/app-root/div[2]/div/div/div[3]/button[1]")

                            Threading.Thread.Sleep(500)
                            If dr.GetContent("body").ToString.Contains("You have been Logged out Successfully") Then
                                dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-logout/div[1]/div/div[2]/div/div[1]/button")
                            End If
                        End If
                        Application.DoEvents()
                        dr.WaitForElementById("panAdhaarUserId", 30)
                        Threading.Thread.Sleep(100)
                        dr.ClickById("panAdhaarUserId")
                        dr.PerformsendKeysById("panAdhaarUserId", dt.Rows(intCtr)("PAN").ToString)
                        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")
                        Do
                            ' Every closed-browser check in this method ends the method itself,
                            ' not only the loop.
                            If dr.DriverClose Then Exit Sub
                            If dr.GetContent("body").ToString.Contains("This is a Mandatory Field") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Login using OTP") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("PAN does not exist") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Your e-filing account has been locked due to security reasons, to unlock your account") Then
                                GoTo NextAssessee
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("password")
                        dr.ClickByXpath("//*[@id='passwordCheckBox']/div/div")


                        Threading.Thread.Sleep(100)

                        dr.PerformsendKeysById("loginPasswordField", dt.Rows(intCtr)("eFilePwd").ToString)
                        Threading.Thread.Sleep(100)

                        dr.SelectAndSendEnterkey("loginPasswordField")

                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button/span/span[1]")
                        ' Password-step poll, identical in rules to the audit pass. Login errors
                        ' skip the assessee, an active session is overridden, and the welcome
                        ' screen is dismissed.
                        Do
                            If dr.DriverClose Then Exit Sub
                            If dr.GetContent("body").ToString.Contains("Login using OTP") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Invalid Password") Or dr.GetContent("body").ToString.Contains("Request is not authenticated") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("Something seems to have gone wrong while") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                                GoTo NextAssessee
                            ElseIf dr.GetContent("body").ToString.Contains("session is currently active") Then
                                dr.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
                            ElseIf dr.Url.Contains("welcomeScreen") Then
                                dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("dashboard")

                        ' Waits out "Loading" on the dashboard before scrolling and opening menus.
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.DriverClose Then Exit Sub
                            Application.DoEvents()
                        Loop

                        Threading.Thread.Sleep(500)

                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                        Threading.Thread.Sleep(500)
                        ' Clicks the navigation link through a CSS selector whose id contains an
                        ' escaped space, before the e-File menu is opened.
                        dr.PerformLinkByCssSelector("#navBar-\ 1")

                        dr.ClickByXpath("//*[@id='e-File']/span")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")

                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")

                        Threading.Thread.Sleep(500)
                        ' Here the Company choice is made from the text of the page currently
                        ' shown, not from dtAssessee.
                        If dr.GetContent("Body").ToString.Contains("Company") Then
                            dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[3]/span/button")
                        Else
                            dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")
                        End If
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)
                        Do
                            If dr.DriverClose Then Exit Sub

                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                        Loop Until dr.Url.Contains("itrStatus")
                        ' After the ITR status URL appears, waits until "Loading" is gone. An
                        ' empty URL or a closed browser ends the method.
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")

                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If dr.DriverClose Then Exit Sub
                        Loop

                        Threading.Thread.Sleep(700)

                        ' Opens the filter select, takes its third option, then clicks a button on
                        ' the status page through two XPaths. Whichever matches takes effect, and
                        ' the other is skipped under Resume Next.
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div/div[2]/div/svg")
                        Threading.Thread.Sleep(700)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]/span")
                        dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[7]/div[2]/button")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-itr-status/div[7]/div[2]/button")
                        Threading.Thread.Sleep(800)
                        ' The copied ITR status text is parsed and saved per record, for the
                        ' AssesseeNo of the current row.
                        Dim strC12 As String = dr.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")
                        Dim str12 As String
                        ' Saving runs only while the shared assessee is unchanged since the method
                        ' started.
                        If intAssesseeNo = intAssesseeEfilingNo Then
                            Dim obj As New clsReturnFileDetails
                            obj.PopulateReturnFileDtlsAllAssessee(strC12, Val(dt.Rows(intCtr)("AssesseeNo").ToString))
                        End If
                        dr.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")

                        Threading.Thread.Sleep(700)
                        ' Moves from the ITR status page to the filed-forms view through the same
                        ' menu path as the audit pass.
                        dr.ClickByXpath("//*[@id='e-File']/span")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
                        Threading.Thread.Sleep(500)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
                        Threading.Thread.Sleep(500)

                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button")
                        Threading.Thread.Sleep(500)

                        dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")

                        Do
                            If dr.DriverClose Then Exit Sub
                        Loop Until dr.Url.Contains("viewFiledForms")
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If dr.DriverClose Then Exit Sub
                        Loop
                        Threading.Thread.Sleep(1000)
                        ' Same ordered form-code search as AuditReportFileDetailsAll. The first
                        ' code that finds a match jumps to AckpageOK.
                        dr.PerformsendKeysById("searchFiledForm", "3CA")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")

                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "3CB")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "10B")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "29B")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "10BB")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "29C")
                        dr.EnterKeyFire("searchFiledForm")
                        If dr.nomatchfound Then
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                            dr.BackspaceKeyFire("searchFiledForm")
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        End If
                        dr.PerformsendKeysById("searchFiledForm", "3CEB")
                        dr.EnterKeyFire("searchFiledForm")
                        ' When 3CEB finds nothing, control jumps to AckNotAvailable at the end of
                        ' the method, ending the run for all remaining assessees.
                        If dr.nomatchfound Then
                            GoTo AckNotAvailable
                        ElseIf dr.nomatchfound = False Then
                            GoTo AckpageOK
                        Else
                            dr.PerformsendKeysById("searchFiledForm", "10BD")
                            dr.EnterKeyFire("searchFiledForm")
                            If dr.nomatchfound Then
                                GoTo AckNotAvailable
                            ElseIf dr.nomatchfound = False Then
                                GoTo AckpageOK
                            End If
                            Threading.Thread.Sleep(500)

                        End If
' Entry point once a form code has matched.
AckpageOK:
                        Threading.Thread.Sleep(1500)
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-view-filed-forms/div/mat-card/div[2]/div[1]/mat-card/mat-card-content/div[3]/div[2]")
                        Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                            If dr.Url = "" Then
                                Exit Sub
                            End If
                            Application.DoEvents()
                            If dr.DriverClose Then Exit Sub
                        Loop
                        Threading.Thread.Sleep(300)
                        ' Brings the paginator into view and sets a larger page size twice before
                        ' reading the list.
                        dr.PerformScript("window.scrollBy(0,1500)")
                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-view-filed-forms/div/div[2]/div/mat-paginator/div/div/div[1]/mat-form-field/div/div[1]/div/mat-select/div")
                        Threading.Thread.Sleep(300)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")

                        Threading.Thread.Sleep(300)
                        dr.ClickByXpath("//*[@id='marginBottom24']/mat-card-content/div[3]/div[2]/span")

                        Threading.Thread.Sleep(400)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")
                        Threading.Thread.Sleep(100)
                        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]")


                        Threading.Thread.Sleep(300)
                        ' Copies the filed-forms text, which
                        ' PopulateAuditReportFileDtlsAllAssessee turns into AuditReportInfo rows.
                        Dim str55CA As String = dr.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")

                        If intAssesseeNo = intAssesseeEfilingNo Then
                            Dim obj As New clsReturnFileDetails
                            ' The parser first deletes every AuditReportInfo row of this assessee,
                            ' then inserts one row per record found in the text.
                            obj.PopulateAuditReportFileDtlsAllAssessee(str55CA, Val(dt.Rows(intCtr)("AssesseeNo").ToString))
                        End If
                    End If
                End If
                ' Runs for every row that reaches this point, including hidden rows and rows at or
                ' below the checkpoint. It returns the browser to the portal home page before the
                ' next row.
                Threading.Thread.Sleep(300)
                dr.Navigate("https://eportal.incometax.gov.in")
' A GoTo here passes over the home-page navigation just above.
NextAssessee:
            Next
        End If
' Jumping here leaves the method, with nothing after it.
AckNotAvailable:
    End Sub
    ''' <summary>
    ''' Parses the copied ITR status text into sprReturnDetails_Sheet1, one grid row per
    ''' assessment-year heading. SaveAcknowledgment calls it and then SaveReturnDetails, which
    ''' copies the grid rows into the return table.
    ''' </summary>
    Public Sub PopulateReturnFileDtls(ByVal strFile As String)

        ' Reports progress for the shared intAssesseeNo rather than any passed-in assessee.
        WorkDoneTriggered("Return Details", intAssesseeNo, strAY)


        Dim stRowVal As String()
        ' Splitting on \n alone leaves a trailing \r on lines from CR-LF text, which is why the
        ' later steps strip vbCr before comparing or storing.
        stRowVal = System.Text.RegularExpressions.Regex.Split(strFile, "\n")

        ' intInOutComeHead is the grid row being filled and intStringLineCtr the index of the
        ' current line. Both are Int16, so text of more than 32767 lines would overflow the line
        ' counter.
        Dim intInOutComeHead As Int16 = 0
        Dim intStringLineCtr As Int16 = 0
        ' Starts the grid at 15 rows. Rows are added only when a record goes past the current
        ' count.
        frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount = 15
        ' Columns 5 and 9 are cleared first because the "done" handling below fills column 5 only
        ' when empty and appends to column 9. Old text would otherwise stay or be extended.
        For intctr As Integer = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intctr, 5).Text = ""
            frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intctr, 9).Text = ""
        Next intctr
        Dim strReceiptDate As String

        For Each strLine As String In stRowVal

            ' The first four lines (indexes 0 to 3) are passed over, but they are still counted.
            If intStringLineCtr > 3 Then

                ' As a regular expression the dots in "A.Y." match any character, so any line
                ' containing "A", any character, "Y", any character is taken as a year heading.
                If System.Text.RegularExpressions.Regex.IsMatch(strLine.ToString, "A.Y.") Then

                    If intStringLineCtr > 9 Then
                        intInOutComeHead += 1
                        ' Adds one row whenever the record index reaches the current row count.
                        ' For example, the 16th record lands on index 15 with RowCount 15, so the
                        ' count becomes 16.
                        If intInOutComeHead >= frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1

                        End If
                    Else
                        If intInOutComeHead >= frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount Then
                            frmAssesseeIndex.sprReturnDetails_Sheet1.RowCount += 1

                        End If
                    End If
                    ' Column 0 keeps the heading with the literal "A.Y." removed along with any
                    ' line-break characters.
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 0).Text = Trim(strLine.Replace("A.Y.", "").Replace(vbLf, "").Replace(vbCr, ""))
                End If

                ' The value is on the same line after the 11-character "Filing Date" prefix. For
                ' example, "Filing Date : 31-Jul-2023" yields "31-Jul-2023", which CDate turns
                ' into "31/07/2023". Text IsDate rejects leaves the cell unchanged.
                If strLine.StartsWith("Filing Date") Then

                    strReceiptDate = Trim(Replace(strLine.Substring(11, strLine.Length - 11), ":", ""))
                    If IsDate(strReceiptDate) Then frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 1).Text = CDate(strReceiptDate).ToString("dd/MM/yyyy")

                End If



                ' Any line holding both "ITR" and a colon writes column 2, with the literal "ITR
                ' :" removed.
                If strLine.Contains("ITR") And strLine.Contains(":") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 2).Text = Trim(strLine.Replace("ITR :", "").Replace(vbLf, "").Replace(vbCr, ""))
                End If


                ' Substring(19) drops the 19 characters "Acknowledgement No " before the colons
                ' are removed. For example, "Acknowledgement No : 123" gives ": 123", then "123".
                ' A matching line shorter than 19 characters would make Substring throw.
                If strLine.StartsWith("Acknowledgement No") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 4).Text = Trim(Replace(strLine.Substring(19, strLine.Length - 19), ":", ""))
                End If
                ' "Filing Section" is 14 characters, so the value starts right after it. Colons
                ' are stripped and the result trimmed.
                If strLine.StartsWith("Filing Section") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 6).Text = Trim(Replace(strLine.Substring(14, strLine.Length - 14), ":", ""))
                End If
                ' The filing type value sits on the next line. A "Filing Type" line that is the
                ' last line would index past the array and throw.
                If strLine.StartsWith("Filing Type") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 3).Text = Trim(stRowVal(intStringLineCtr + 1).ToString.Replace(vbLf, "").Replace(vbCr, ""))
                End If
                ' The carriage return is removed so a line holding only "1" matches the Case
                ' exactly.
                Dim strRemove As String = strLine.Replace(vbCr, "")
                Select Case strRemove
                    ' A line of exactly "1" marks a status block. The next line goes to column 5
                    ' and the line after it, when it reads as a date, to column 8 as dd/MM/yyyy.
                    Case "1"

                        frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 5).Text = Trim(stRowVal(intStringLineCtr + 1).ToString.ToString.Replace(vbLf, "").Replace(vbCr, ""))
                        strReceiptDate = Trim(stRowVal(intStringLineCtr + 2).ToString)
                        If IsDate(strReceiptDate) Then frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 8).Text = CDate(strReceiptDate).ToString("dd/MM/yyyy")

                End Select
                ' The first "done" line of a record supplies the status when column 5 is still
                ' empty. Every later "done" line appends "(next-line second-line)" to column 9,
                ' e.g. "(Verified 01-Aug-2023)".
                If strLine.StartsWith("done") And frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 5).Text = "" Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 5).Text = Trim(stRowVal(intStringLineCtr + 1).ToString.ToString.Replace(vbLf, "").Replace(vbCr, ""))
                ElseIf strLine.StartsWith("done") Then
                    frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 9).Text = frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intInOutComeHead, 9).Text & "(" & Trim(stRowVal(intStringLineCtr + 1).ToString.Replace(vbLf, "").Replace(vbCr, "")) & " " & Trim(stRowVal(intStringLineCtr + 2).ToString.Replace(vbLf, "").Replace(vbCr, "")) & ")"
                End If
            End If
            ' Incremented for every line, including the skipped ones, so stRowVal(intStringLineCtr
            ' + 1) always points at the line after the current one.
            intStringLineCtr += 1

        Next

    End Sub

    ''' <summary>
    ''' Parses copied ITR status text for one assessee without touching the grid. It fills local
    ''' fields line by line and, at each "Download JSON" line, passes the values gathered so far to
    ''' SaveReturnDetailsAll.
    ''' </summary>
    Public Sub PopulateReturnFileDtlsAllAssessee(ByVal strFile As String, ByVal intAss As Long)

        Dim stRowVal As String()
        stRowVal = System.Text.RegularExpressions.Regex.Split(strFile, "\n")

        Dim intInOutComeHead As Int16 = 0
        Dim intStringLineCtr As Int16 = 0
        ' Reports progress for the passed assessee under the "Return Details" label.
        WorkDoneTriggered("Return Details", intAss, strAY)
        ' These locals are never reset between records. A record that lacks a line keeps the value
        ' from the record before it, and strWDD keeps growing across records.
        Dim str5Y As String ' returning Assessment Year
        Dim strD As String 'Returning Date
        Dim strRDate As String ' returning Receipt Date
        Dim strType As String 'returning type 
        Dim strITR As String 'returning ITR  
        Dim strstatus As String 'returning status
        Dim strAckNo As String 'returning AckNo
        Dim strRetFileSec As String 'returning strRetFileSec
        Dim strPANFwdto As String 'returning Pan whome Forwded
        Dim strWDD As String 'Within Due DAte
        Dim str9 As String

        For Each strLine As String In stRowVal

            ' As in the grid parser, the first four lines are passed over but counted.
            If intStringLineCtr > 3 Then


                ' The same loose "A.Y." pattern as in PopulateReturnFileDtls, where each dot
                ' matches any character.
                If System.Text.RegularExpressions.Regex.IsMatch(strLine.ToString, "A.Y.") Then

                    If intStringLineCtr > 5 Then

                    End If
                    ' Takes 8 characters from index 4. For "A.Y. 2023-24" that is " 2023-24",
                    ' trimmed to "2023-24". A matching line shorter than 12 characters would make
                    ' Substring throw.
                    str5Y = Trim(strLine.Substring(4, 8))
                End If


                If strLine.StartsWith("Filing Date") Then
                    strRDate = Trim(Replace(strLine.Substring(11, strLine.Length - 11), ":", ""))
                    ' Filing date on the same line as its label, stored as dd/MM/yyyy only when
                    ' IsDate accepts the text.
                    If IsDate(strRDate) Then strD = CDate(strRDate).ToString("dd/MM/yyyy")

                End If

                ' The length test keeps Substring(5, 6) within the line only for lines of at least
                ' 11 characters. A matching line of 8 to 10 characters would still throw.
                If System.Text.RegularExpressions.Regex.IsMatch(strLine.ToString, "ITR :") And strLine.Length >= 8 Then
                    ' For "ITR : ITR-3" the six characters from index 5 are " ITR-3". The first
                    ' digit tested in the order below that appears in them picks the label, here
                    ' "ITR- 3".
                    strITR = Trim(Replace(strLine.Substring(5, 6), ":", ""))
                    If strITR.Contains("1") Then
                        strITR = "ITR- 1"
                    ElseIf strITR.Contains("2") Then
                        strITR = "ITR- 2"
                    ElseIf strITR.Contains("2A") Then
                        strITR = "ITR- 2A"
                    ElseIf strITR.Contains("3") Then
                        strITR = "ITR- 3"
                    ElseIf strITR.Contains("4") Then
                        strITR = "ITR- 4"
                    ElseIf strITR.Contains("4s") Then
                        strITR = "ITR- 4s"
                    ElseIf strITR.Contains("5") Then
                        strITR = "ITR- 5"
                    ElseIf strITR.Contains("6") Then
                        strITR = "ITR- 6"
                    ElseIf strITR.Contains("7") Then
                        strITR = "ITR- 7"
                    End If
                End If


                ' Filing section value after the 14-character label, without colons or line
                ' breaks.
                If strLine.StartsWith("Filing Section") Then
                    strRetFileSec = Trim(Replace(strLine.Substring(14, strLine.Length - 14), ":", "").Replace(vbLf, "").Replace(vbCr, ""))
                End If
                ' The line after "Filing Type" is kept in strPANFwdto, which is passed to
                ' SaveReturnDetailsAll as its strType argument.
                If strLine.StartsWith("Filing Type") Then
                    strPANFwdto = Trim(stRowVal(intStringLineCtr + 1).ToString.Replace(vbLf, "").Replace(vbCr, ""))
                End If
                Dim strRemove As String = strLine.Replace(vbCr, "")
                ' A line of exactly "1" gives the status from the next line and a date from the
                ' line after it, stored in str9.
                Select Case strRemove
                    Case "1"
                        strstatus = Trim(stRowVal(intStringLineCtr + 1).ToString.ToString.Replace(vbLf, "").Replace(vbCr, ""))
                        strRDate = Trim(stRowVal(intStringLineCtr + 2).ToString)
                        If IsDate(strRDate) Then str9 = CDate(strRDate).ToString("dd/MM/yyyy")


                    Case Else

                End Select
                ' Each of these status headings carries its date on the following line. Whichever
                ' heading appears last in a record leaves its date in str9.
                If strLine.StartsWith("Processed with no demand/refund") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")


                ElseIf strLine.StartsWith("ITR Accepted") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")

                ElseIf strLine.StartsWith("Another Return filed, No further action required") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")

                ElseIf strLine.StartsWith("Refund credited to your Bank A/c") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")
                ElseIf strLine.StartsWith("Refund Credited to your Bank A/c. For details, Check") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")

                ElseIf strLine.StartsWith("Processed with refund due") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")

                ElseIf strLine.StartsWith("Pending for e-verification") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")
                ElseIf strLine.StartsWith("Processed with demand due") Then
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")

                End If

                ' An "EVC" line stores its own text in strType and its following date in str9.
                ' strType is not among the values handed to SaveReturnDetailsAll.
                If strLine.StartsWith("EVC") Then
                    strType = Trim(strLine.ToString)
                    strRDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strRDate) Then str9 = CDate(Trim(stRowVal(intStringLineCtr + 1).ToString)).ToString("dd/MM/yyyy")
                End If
                ' Any line starting "Acknowledgement" is cut after 19 characters. For
                ' "Acknowledgement No : 123" this gives "123" once colons and line breaks are
                ' removed.
                If strLine.StartsWith("Acknowledgement") Then
                    strAckNo = Trim(Replace(strLine.Substring(19, strLine.Length - 19), ":", "").Replace(vbLf, "").Replace(vbCr, ""))
                End If

                ' The first "done" line fills the status only when no status is set yet. In VB a
                ' Nothing string compares equal to "", so an unset status also counts as empty.
                If strLine.StartsWith("done") And strstatus = "" Then
                    strstatus = Trim(stRowVal(intStringLineCtr + 1).ToString.ToString.Replace(vbLf, "").Replace(vbCr, ""))
                End If
                If strLine.StartsWith("done") Then
                    ' strWDD starts as Nothing, so it is set to "" before the first append.
                    If IsNothing(strWDD) Then strWDD = ""

                    ' Each "done" line adds "(next-line second-line)" with line breaks removed.
                    ' Two such lines give e.g. "(Verified 01-Aug-2023)(Processed 10-Sep-2023)".
                    strWDD = strWDD.ToString & "(" & Trim(stRowVal(intStringLineCtr + 1).ToString).ToString & " " & Trim(stRowVal(intStringLineCtr + 2).ToString).ToString & ")"
                    strWDD = strWDD.Replace(vbLf, "").Replace(vbCr, "")
                End If

            End If
            intStringLineCtr += 1
            ' Checked after the counter moves, for every line including the first four. "Download
            ' JSON" ends a record and triggers one save with the values collected so far.
            If strLine.StartsWith("Download JSON") Then
                ' Arguments go in by position. str9 lands in the strWithinDueDate parameter and
                ' strWDD in strReceiptDate, and strPANFwdto is saved as the Type.
                SaveReturnDetailsAll(intAss, str5Y, strD, strITR, strPANFwdto, strAckNo, strstatus, strRetFileSec, str9, strWDD)


            End If

        Next

    End Sub

    ''' <summary>
    ''' Saves one parsed return record for one assessee. It deletes the row with the same assessee,
    ''' year, ITR and type, then inserts the new values through UpdateDataSet. A record without a
    ''' year is ignored.
    ''' </summary>
    Private Sub SaveReturnDetailsAll(ByVal intAss As Long, ByVal strSAY As String, ByVal strFilledOn As String, ByVal strITR As String, ByVal strType As String, ByVal strAckNo As String, ByVal strstatus As String, ByVal strRetFileSec As String, ByVal strWithinDueDate As String, ByVal strReceiptDate As String)
        ' A Nothing year compares equal to "" in VB, so a record whose year was never found is not
        ' saved.
        If Not strSAY = "" Then
            ' A plain string comparison decides the table. For example, "2025-26" and "2024-25"
            ' select ReturnInfo25, while "2023-24" sorts lower and selects ReturnInfo.
            If strAY >= "2024-25" Then
                ' Deleting on AssesseeNo, AY, ITR and Type first means a repeated run replaces the
                ' matching row instead of adding another.
                StrSql = "Delete from ReturnInfo25 where AssesseeNo=" & intAss.ToString & " and AY='" & SqlSafeText(strSAY) & "' and ITR='" & SqlSafeText(strITR) & "' and Type='" & SqlSafeText(strType) & "'"
            Else
                StrSql = "Delete from ReturnInfo where AssesseeNo=" & intAss.ToString & " and AY='" & SqlSafeText(strSAY) & "' and ITR='" & SqlSafeText(strITR) & "' and Type='" & SqlSafeText(strType) & "'"
            End If
            RunSql(StrSql)
            ' The insert is prepared from ReturnInfo25 whichever table the delete above used.
            StrSql = "Select * from ReturnInfo25 where AssesseeNo=" & intAss.ToString

            Dim dt As DataTable = GetTable(StrSql)

            ' NewRow takes the column layout of the loaded table, so each column name set below
            ' must exist in ReturnInfo25.
            Dim dtRow As DataRow = dt.NewRow
            dtRow("AssesseeNo") = intAss.ToString
            dtRow("AY") = strSAY.ToString
            ' A Nothing argument makes .ToString throw, so every value set here must have been
            ' found in the parsed text.
            dtRow("FilledOn") = strFilledOn.ToString
            dtRow("Type") = strType.ToString
            dtRow("ITR") = strITR.ToString
            dtRow("AckNo") = strAckNo.ToString
            ' Only the text before the first full stop is kept. For example, "ITR Processed.
            ' Refund issued" becomes "ITR Processed".
            dtRow("status") = strstatus.ToString.Split(".")(0)
            dtRow("RetFileSec") = strRetFileSec.ToString
            dtRow("ReceiptDate") = strReceiptDate.ToString
            ' shrI becomes the smaller of 199 and the text length, so Substring(0, shrI) never
            ' runs past the end. A 250-character value is cut to 199.
            Dim shrI As Int16 = 199
            If strWithinDueDate.Length < shrI Then
                shrI = strWithinDueDate.Length
            End If
            ' ReceiptDate set above is replaced here by the strWithinDueDate argument, cut to at
            ' most 199 characters. An empty value stores "".
            If Not strWithinDueDate = "" Then
                dtRow("ReceiptDate") = strWithinDueDate.Substring(0, shrI)
            Else
                dtRow("ReceiptDate") = strWithinDueDate
            End If

            dt.Rows.Add(dtRow)
            ' Writes the added row through UpdateDataSet with the same select text. dt.Clear then
            ' empties the local table.
            UpdateDataSet(StrSql, dt)
            dt.Clear()
        End If
    End Sub
    ''' <summary>
    ''' Replaces all stored returns of the shared intAssesseeNo with the rows of
    ''' sprReturnDetails_Sheet1, one row per non-empty grid row. PopulateReturnFileDtls fills that
    ''' grid beforehand.
    ''' </summary>
    Public Sub SaveReturnDetails()
        ' From 2024-25 on, rows in both tables are deleted and new rows go to ReturnInfo25.
        ' Earlier years only clear and refill ReturnInfo.
        If strAY >= "2024-25" Then
            ' AssesseeNo is placed in quotes here, unlike SaveReturnDetailsAll, which writes it as
            ' a bare number.
            StrSql = "Delete from ReturnInfo where AssesseeNo='" & intAssesseeNo.ToString & "' "
            RunSql(StrSql)
            StrSql = "Delete from ReturnInfo25 where AssesseeNo='" & intAssesseeNo.ToString & "' "
            RunSql(StrSql)
            StrSql = "Select * from ReturnInfo25 where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Else
            StrSql = "Delete from ReturnInfo where AssesseeNo='" & intAssesseeNo.ToString & "' "
            RunSql(StrSql)
            StrSql = "Select * from ReturnInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        End If
        ' The select statement is also passed to RunSql before GetTable loads it.
        RunSql(StrSql)
        Dim dt As DataTable = GetTable(StrSql)
        Dim dtRow As DataRow

        ' NonEmptyRowCount bounds the loop, so empty trailing grid rows are not saved.
        For intrownumber As Int16 = 0 To frmAssesseeIndex.sprReturnDetails_Sheet1.NonEmptyRowCount - 1
            dtRow = dt.NewRow
            dtRow("AssesseeNo") = intAssesseeNo.ToString
            dtRow("AY") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 0).Text)
            dtRow("FilledOn") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 1).Text)
            dtRow("ITR") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 2).Text)
            dtRow("Type") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 3).Text)
            dtRow("AckNo") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 4).Text)
            ' Status and WithinDueDate are cut to their first 199 characters when longer, while
            ' the other columns are copied as they stand after trimming.
            Dim shrI As Int16 = 199
            If frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 5).Text.Length < shrI Then
                dtRow("Status") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 5).Text)
            Else
                dtRow("Status") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 5).Text.Substring(0, shrI))

            End If

            dtRow("RetFileSec") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 6).Text)
            ' Column 7 becomes ReceiptNo and column 10 Audited. Neither parser in this class
            ' writes those columns, so they hold whatever the grid had.
            dtRow("ReceiptNo") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 7).Text)
            dtRow("ReceiptDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 8).Text)

            If frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 9).Text.Length < shrI Then
                dtRow("WithinDueDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 9).Text)
            Else
                dtRow("WithinDueDate") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 9).Text.Substring(0, shrI))
            End If
            dtRow("Audited") = Trim(frmAssesseeIndex.sprReturnDetails_Sheet1.Cells(intrownumber, 10).Text)
            dt.Rows.Add(dtRow)
        Next intrownumber
        ' All rows collected from the grid are written in one UpdateDataSet call.
        UpdateDataSet(StrSql, dt)

    End Sub
    ''' <summary>
    ''' Checks PAN-Aadhaar link status on the portal's pre-login page for each assessee with an
    ''' Aadhaar number not yet marked linked. Assessees found linked are marked in AssesseeInfo, and
    ''' AadharUpdatedUpto keeps a resume point of its own.
    ''' </summary>
    Public Sub AadhaarLinkStatusAll(ByVal strAssNo As String)
        Dim intAssesseeEfilingNo As Long
        ' intAssesseeEfilingNo was just declared, so the stored AadharUpdatedUpto value, when
        ' present, becomes the starting point.
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='AadharUpdatedUpto'").Length = 0 And intAssesseeEfilingNo = 0 Then
            intAssesseeEfilingNo = CLng(dsApplicationSetting.Tables(0).Select("KeyName ='AadharUpdatedUpto'")(0)("KeyValue"))
        End If

        Dim dr As DriverforAutomation
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        ' The page is opened once before the loop and reopened at the end of each assessee, so
        ' every PAN starts from an empty form.
        dr.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")
        Dim inti As Int16
        If strAssNo = "" Then
            ' Takes only assessees with an Aadhaar number whose link status is not 'True',
            ' including NULL, ordered by AssesseeNo so the resume point grows.
            StrSql = "select AssesseeNo,PAN,AadharNo from AssesseeInfo where AadharNo<>'' and ( AadharLinkStatus<>'True' or AadharLinkStatus is null ) order by AssesseeNo"
        Else
            StrSql = "select AssesseeNo,PAN,AadharNo from AssesseeInfo where AadharNo<>'' and ( AadharLinkStatus<>'True' or AadharLinkStatus is null )  and AssesseeNo in (" & SqlSafeIdList(strAssNo) & ")"
            ' An explicit list processes its assessees from the start regardless of the stored
            ' resume point.
            intAssesseeEfilingNo = 0
        End If
        Dim dt = GetTable(StrSql)

        ' The "check again" prompt is shown only when running over the whole list, for the same
        ' reason as in the return pass.
        If strAssNo = "" Then
            If intAssesseeEfilingNo >= dt.Compute("Max(AssesseeNo)", "") Then
                If ShowDialogMSG("Already All Assessee's Aadhar Checked Successfully. Do you want to check again..") = Windows.Forms.DialogResult.Yes Then
                    intAssesseeEfilingNo = 0
                Else
                    Exit Sub
                End If
            End If
        End If
        inti = 0
        For intCtr As Integer = 0 To dt.Rows.Count - 1
            ' While the resume point is 0 every row qualifies. After the first row sets it, only
            ' higher AssesseeNo values pass.
            If Val(dt.Rows(intCtr)("AssesseeNo").ToString) > intAssesseeEfilingNo Or intAssesseeEfilingNo = 0 Then
                intAssesseeEfilingNo = dt.Rows(intCtr)("AssesseeNo").ToString

                ' The resume point is saved before the check. An interrupted assessee is therefore
                ' not checked again on the next whole-list run.
                AddUpdateApplicationSetting("AadharUpdatedUpto", intAssesseeEfilingNo)

                Threading.Thread.Sleep(100)
                ' Types the PAN and then the Aadhaar number into the two inputs of the status
                ' form.
                dr.PerformXPathSendKey("/html/ body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[2]/div/div[2]/mat-form-field/div[1]/div/div[2]/input", dt.Rows(intCtr)("PAN").ToString)
                Threading.Thread.Sleep(100)
                dr.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[3]/div/div[2]/mat-form-field/div[1]/div/div[2]/input", dt.Rows(intCtr)("AadharNo").ToString)
                Threading.Thread.Sleep(1000)
                ' Runs the page's own ymCloseNotification function to dismiss a notification that
                ' could cover the button.
                dr.PerformScript("window.ymCloseNotification(event);")
                Threading.Thread.Sleep(500)
                dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[2]/div/button[1]")
                Threading.Thread.Sleep(500)
                ' Spins with no pause for as long as the result span reads "Your PAN is already
                ' linked to given Aadhaar." It leaves as soon as the span shows any other text.
                Do Until dr.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[3]/div/div/div[1]/div/span") <> "Your PAN is already linked to given Aadhaar."
                Loop
                Threading.Thread.Sleep(300)

                inti = 0
                ' Reads the page body at most 51 times, without pausing, until it contains "link".
                ' The check below runs whether or not the word was found.
                Do
                    inti = inti + 1
                    If inti > 50 Then
                        Exit Do
                    End If

                Loop Until dr.GetContent("body").ToString.Contains("link")
                ' Only when the driver reports the PAN as linked is AadharLinkStatus set to
                ' 'True'. Assessees not linked remain in the query on later runs.
                If dr.AadhaarLinked Then

                    StrSql = "update AssesseeInfo set AadharLinkStatus='True' where AssesseeNo=" & intAssesseeEfilingNo.ToString & ""
                    RunSql(StrSql)
                End If

                ' Reports progress under "AadharLinkStatus", then waits out "Loading" before
                ' reloading the form. An empty URL or a closed browser ends the method.
                WorkDoneTriggered("AadharLinkStatus", intAssesseeEfilingNo, strAY)
                Do Until Not dr.GetContent("body").ToString.Contains("Loading")
                    If dr.Url = "" Then
                        Exit Sub
                    End If
                    Application.DoEvents()
                    If dr.DriverClose Then Exit Sub
                Loop
                dr.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")

            End If

        Next
    End Sub
    ''' <summary>
    ''' Checks the link status of a single PAN and Aadhaar pair on the same pre-login page. It marks
    ''' the shared intAssesseeNo as linked when the driver reports so.
    ''' </summary>
    Public Sub AadhaarLinkStatus(ByVal strAPAN As String, ByVal strAadhaar As String)
        Dim dr As DriverforAutomation
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        dr.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/link-aadhaar-status")

        Threading.Thread.Sleep(100)
        dr.PerformXPathSendKey("/html/ body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[2]/div/div[2]/mat-form-field/div[1]/div/div[2]/input", strAPAN)
        Threading.Thread.Sleep(100)
        dr.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[1]/div[3]/div/div[2]/mat-form-field/div[1]/div/div[2]/input", strAadhaar)
        Threading.Thread.Sleep(1000)
        dr.PerformScript("window.ymCloseNotification(event);")
        Threading.Thread.Sleep(500)
        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[1]/div/div[2]/form/div[2]/div/button[1]")
        Threading.Thread.Sleep(500)
        ' Same busy-wait as in the batch version, holding while the already-linked message is
        ' shown.
        Do Until dr.getInnerTextbyXpath("/html/body/app-root/div[1]/div[3]/app-link-aadhaar-status/div[3]/div/div/div[1]/div/span") <> "Your PAN is already linked to given Aadhaar."
        Loop
        Threading.Thread.Sleep(300)

        Dim inti As Int16 = 0
        ' Up to 51 reads of the page body until "link" appears.
        Do
            inti = inti + 1
            If inti > 50 Then
                Exit Do
            End If

        Loop Until dr.GetContent("body").ToString.Contains("link")

        If dr.AadhaarLinked Then

            ' The update targets the shared intAssesseeNo, so that must be the assessee the PAN
            ' belongs to.
            StrSql = "update AssesseeInfo set AadharLinkStatus='True' where AssesseeNo=" & intAssesseeNo.ToString & ""
            RunSql(StrSql)
        End If
        ' Progress is reported under "LinkAadhar" whether or not the link was found.
        WorkDoneTriggered("LinkAadhar", intAssesseeNo, strAY)
    End Sub

    ''' <summary>
    ''' Opens the portal's pre-login Aadhaar linking wizard, fills the PAN and Aadhaar number,
    ''' presses the validate button and then the error dialog's footer button, and closes the
    ''' driver.
    ''' </summary>
    Public Sub AadhaarLink(ByVal strAPAN As String, ByVal strAadhaar As String, ByVal strAName As String, ByVal strmob As String)
        Dim dr As DriverforAutomation
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            Select Case dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
                Case "Chrome"
                    dr = New DriverforAutomation("Chrome")
                Case "FireFox"
                    dr = New DriverforAutomation("FireFox")
                Case "Edge"
                    dr = New DriverforAutomation("Chrome")
                Case Else
                    dr = New DriverforAutomation("Chrome")
            End Select
        Else
            dr = New DriverforAutomation("Chrome")

        End If
        dr.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/pre-login/bl-link-aadhaar")
        ' Spins without a pause until the page body contains "PAN", i.e. until the wizard has
        ' rendered.
        Do
        Loop Until dr.GetContent("body").ToString.Contains("PAN")
        dr.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[1]/div/div[2]/div[1]/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/input", strAPAN)
        dr.PerformXPathSendKey("/html/body/app-root/div[1]/div[3]/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[1]/div/div[2]/div[1]/div[2]/div/div[3]/mat-form-field/div/div[1]/div[3]/input", strAadhaar)
        Threading.Thread.Sleep(200)
        dr.ClickByXpath("//*[@id='maincontentid']/app-link-aadhar-pre-login-stepper/div/div/form/aw-wizard/div/aw-wizard-step[1]/app-link-aadhar-pre-login-aadhar-verify/div[1]/form/div[2]/div/div/button[1]")
        Threading.Thread.Sleep(500)


        ' Presses the footer button of the error-handler dialog, the last step before the driver
        ' is disposed.
        dr.ClickByXpath("//*[@id='errorHandlerFooterBtn']")

        dr.DisposeForDriver()

    End Sub
    ''' <summary>
    ''' Parses copied filed-forms text into sprAuditReport_Sheet1, one grid row per assessment-year
    ''' heading, tagging each row with the form name last seen. SaveAuditReportDetails can then copy
    ''' the grid to AuditReportInfo.
    ''' </summary>
    Public Sub PopulateAuditReportFileDtls(ByVal strFile As String)

        Dim stRowVal As String()
        stRowVal = System.Text.RegularExpressions.Regex.Split(strFile, "\n")

        Dim intInOutComeHead As Int16 = 0
        Dim intStringLineCtr As Int16 = 0
        ' Sets the grid to 15 rows. Unlike the return parser, no cells are cleared first.
        frmAssesseeIndex.sprAuditReport_Sheet1.RowCount = 15
        Dim strReceiptDate As String
        Dim auditreportformat As String

        For Each strLine As String In stRowVal
            ' Checked on every line, including the first two. The form name found stays in effect
            ' for every following record until another "Form ..." line appears.
            If strLine.StartsWith("Form 3CA-3CD") Then
                auditreportformat = "Form 3CA/3CD"
            ElseIf strLine.StartsWith("Form 3CB-3CD") Then
                auditreportformat = "Form 3CB/3CD"
            ElseIf strLine.StartsWith("Form 29B") Then
                auditreportformat = "Form 29B"
            ElseIf strLine.StartsWith("Form 10B") Then
                auditreportformat = "Form 10B"
            ElseIf strLine.StartsWith("Form 10BB") Then
                auditreportformat = "Form 10BB"
            ElseIf strLine.StartsWith("Form 3CEB") Then
                auditreportformat = "Form 3CEB"

            End If
            ' The first two lines (indexes 0 and 1) are passed over.
            If intStringLineCtr > 1 Then

                If System.Text.RegularExpressions.Regex.IsMatch(strLine.ToString, "A.Y.") Then

                    ' Only headings after the sixth line start a new grid row. Earlier ones fill
                    ' row 0.
                    If intStringLineCtr > 5 Then
                        intInOutComeHead += 1
                        If intInOutComeHead >= frmAssesseeIndex.sprAuditReport_Sheet1.RowCount Then
                            frmAssesseeIndex.sprAuditReport_Sheet1.RowCount += 1

                        End If
                    End If
                    ' Takes 7 characters from index 4. For "A.Y.2023-24" that is "2023-24". A
                    ' matching line shorter than 11 characters would make Substring throw.
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 0).Text = Trim(strLine.Substring(4, 7))
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 3).Text = Trim(auditreportformat)
                End If

                If strLine.StartsWith("Filed By") Then

                    ' The value after the first colon is kept. A "Filed By" line without a colon
                    ' would make index 1 throw.
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 1).Text = Trim(strLine.Split(":")(1))

                End If
                If strLine.StartsWith("Filing Date") Then

                    ' Here the filing date is on the line after its label, not on the same line as
                    ' in the return parsers.
                    strReceiptDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    If IsDate(strReceiptDate) Then frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 2).Text = CDate(strReceiptDate).ToString("dd/MM/yyyy")

                End If

                If strLine.StartsWith("Acknowledgement No") Then
                    ' Drops the 19 characters "Acknowledgement No " and any colons. For example,
                    ' "Acknowledgement No : 45" yields "45".
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 4).Text = Trim(Replace(strLine.Substring(19, strLine.Length - 19), ":", ""))
                End If
                ' Only the first "Status" line of a row fills column 5; later ones leave it as it
                ' is.
                If strLine.StartsWith("Status") And frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 5).Text = "" Then
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 5).Text = Trim(strLine.Split(":")(1))
                End If
                If strLine.StartsWith("Filing Type") Then
                    ' The filing type is the text after the first colon of its line.
                    frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 6).Text = Trim(strLine.Split(":")(1))

                End If

            End If
            ' Counts every line so the next-line lookups above point at the right entry.
            intStringLineCtr += 1

        Next

    End Sub

    ''' <summary>
    ''' Parses copied filed-forms text for one assessee straight into AuditReportInfo. It deletes
    ''' all the assessee's audit rows first, then saves one row through SaveAuditReportDetailsAll at
    ''' each "Download JSON" line.
    ''' </summary>
    Public Sub PopulateAuditReportFileDtlsAllAssessee(ByVal strFile As String, ByVal intAss As Long)

        Dim stRowVal As String()
        stRowVal = System.Text.RegularExpressions.Regex.Split(strFile, "\n")

        Dim intInOutComeHead As Int16 = 0
        Dim intStringLineCtr As Int16 = 0
        ' Sets the audit grid to 15 rows even though this parser does not write grid cells.
        frmAssesseeIndex.sprAuditReport_Sheet1.RowCount = 15
        ' Removing every stored audit row of this assessee up front means the table ends up
        ' holding exactly the records found in this text.
        StrSql = "Delete from AuditReportInfo where AssesseeNo='" & intAss.ToString & "' "
        RunSql(StrSql)
        Dim strReceiptDate As String
        Dim strFilBy As String
        Dim auditreportformat As String
        Dim str4 As String 'returning Assessment Year
        Dim strRDate As String ' returning Receipt Date
        Dim strType As String 'returning type 
        Dim strITR As String 'returning ITR  
        Dim strstatus As String 'returning status
        Dim strAckNo As String 'returning AckNo

        For Each strLine As String In stRowVal
            ' Form detection as in the grid parser. The form name carries over to later records
            ' until another "Form ..." line changes it.
            If strLine.StartsWith("Form 3CA-3CD") Then
                auditreportformat = "Form 3CA/3CD"
            ElseIf strLine.StartsWith("Form 3CB-3CD") Then
                auditreportformat = "Form 3CB/3CD"
            ElseIf strLine.StartsWith("Form 29B") Then
                auditreportformat = "Form 29B"
            ElseIf strLine.StartsWith("Form 10B") Then
                auditreportformat = "Form 10B"
            ElseIf strLine.StartsWith("Form 10BB") Then
                auditreportformat = "Form 10BB"
            ElseIf strLine.StartsWith("Form 3CEB") Then
                auditreportformat = "Form 3CEB"

            End If
            If intStringLineCtr > 1 Then

                If System.Text.RegularExpressions.Regex.IsMatch(strLine.ToString, "A.Y.") Then

                    ' Year taken as 7 characters from index 4. The current form name is put in
                    ' strITR, which SaveAuditReportDetailsAll stores in the Form column.
                    str4 = Trim(strLine.Substring(4, 7))
                    strITR = Trim(auditreportformat)
                End If

                If strLine.StartsWith("Filed By") Then

                    strFilBy = Trim(strLine.Split(":")(1))

                End If
                If strLine.StartsWith("Filing Date") Then

                    strReceiptDate = Trim(stRowVal(intStringLineCtr + 1).ToString)
                    ' Filing date from the following line, kept only when IsDate accepts it.
                    ' Otherwise the previous record's date remains.
                    If IsDate(strReceiptDate) Then strRDate = CDate(strReceiptDate).ToString("dd/MM/yyyy")
                End If


                If strLine.StartsWith("Acknowledgement No") Then

                    strAckNo = Trim(Replace(strLine.Substring(19, strLine.Length - 19), ":", ""))
                End If
                ' The status is taken only while cell (0, 5) of the audit grid is empty, since
                ' intInOutComeHead stays 0 here. A grid row filled earlier therefore stops every
                ' status from being read.
                If strLine.StartsWith("Status") And frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intInOutComeHead, 5).Text = "" Then
                    strstatus = Trim(strLine.Split(":")(1))
                End If
                If strLine.StartsWith("Filing Type") Then
                    strType = Trim(strLine.Split(":")(1))

                End If

            End If
            intStringLineCtr += 1
            ' Checked after the counter moves. Each "Download JSON" line saves the values gathered
            ' so far, which carry over to the next record.
            If strLine.StartsWith("Download JSON") Then
                SaveAuditReportDetailsAll(intAss, str4, strRDate, strITR, strType, strAckNo, strstatus, strFilBy)

            End If
        Next

    End Sub
    ''' <summary>
    ''' Replaces the shared intAssesseeNo's AuditReportInfo rows with the non-empty rows of
    ''' sprAuditReport_Sheet1. It copies the seven grid columns without trimming, except the year.
    ''' </summary>
    Public Sub SaveAuditReportDetails()
        StrSql = "Delete from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "' "
        RunSql(StrSql)
        StrSql = "Select * from AuditReportInfo where AssesseeNo='" & intAssesseeNo.ToString & "'"
        Dim dtRow As DataRow
        Dim dt As DataTable = New DataTable
        dt = GetTable(StrSql)
        ' One table row per non-empty grid row, written in a single UpdateDataSet call at the end.
        For intrownumber As Int16 = 0 To frmAssesseeIndex.sprAuditReport_Sheet1.NonEmptyRowCount - 1
            dtRow = dt.NewRow
            dtRow("AssesseeNo") = intAssesseeNo.ToString
            dtRow("AY") = Trim(frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 0).Text)
            dtRow("FilledBy") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 1).Text
            dtRow("Filledon") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 2).Text
            dtRow("Form") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 3).Text
            dtRow("AckNo") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 4).Text
            dtRow("Status") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 5).Text
            dtRow("FillingType") = frmAssesseeIndex.sprAuditReport_Sheet1.Cells(intrownumber, 6).Text

            dt.Rows.Add(dtRow)

        Next intrownumber
        UpdateDataSet(StrSql, dt)
    End Sub
    ''' <summary>
    ''' Saves one audit-form record. It deletes the row with the same assessee, year, form and
    ''' filing type, then inserts the new values. A Nothing argument makes its .ToString throw
    ''' before anything is inserted.
    ''' </summary>
    Public Sub SaveAuditReportDetailsAll(intAss As Long, ByVal strSAY As String, ByVal strFilledOn As String, ByVal strITR As String, ByVal strType As String, ByVal strAckNo As String, ByVal strstatus As String, ByVal strFiledBy As String)
        ' Deleting on the four key columns first keeps a repeated save from duplicating the
        ' record.
        StrSql = "Delete from AuditReportInfo where AssesseeNo=" & intAss.ToString & " and AY='" & SqlSafeText(strSAY) & "' and Form='" & SqlSafeText(strITR) & "' and FillingType='" & SqlSafeText(strType) & "'"
        RunSql(StrSql)
        StrSql = "Select * from AuditReportInfo where AssesseeNo='" & intAss.ToString & "'"
        Dim dtRow As DataRow
        Dim dt As DataTable = New DataTable
        dt = GetTable(StrSql)
        dtRow = dt.NewRow
        dtRow("AssesseeNo") = intAss.ToString
        dtRow("AY") = strSAY.ToString
        dtRow("FilledBy") = strFiledBy.ToString
        dtRow("Filledon") = strFilledOn.ToString
        dtRow("Form") = strITR.ToString
        dtRow("AckNo") = strAckNo.ToString
        dtRow("Status") = strstatus.ToString
        dtRow("FillingType") = strType.ToString

        dt.Rows.Add(dtRow)
        UpdateDataSet(StrSql, dt)

    End Sub
    ''' <summary>
    ''' Logs in as the assessee held in dtAssessee's first row and opens the ITR status page. It
    ''' clicks the download button on the card for cboAY, original or revised, and saves the copied
    ''' status text through PopulateReturnFileDtls and SaveReturnDetails. It then moves the
    ''' downloaded PDF with fswAck_Created.
    ''' </summary>
    Public Sub SaveAcknowledgment(cboAY As String, txtFileNo As String, blnRevised As Boolean)
        ' blnR stays set on the instance so fswAck_Created, called later by the watcher or
        ' directly below, names the file for the right filing.
        blnR = blnRevised

        ' FileSystemWatcher.Path throws ArgumentException when the folder does not exist, so the
        ' Download folder must already be present when this runs.
        fswAck.Path = Application.StartupPath & "\Download"

        fswAck.EnableRaisingEvents = True
        fswAck.IncludeSubdirectories = True
        ' Hooks the watcher so a file created in the Download tree calls fswAck_Created on this
        ' instance.
        AddHandler fswAck.Created, AddressOf fswAck_Created

        ' Deletes every PDF already in the Download tree, so the scan in fswAck_Created finds only
        ' the acknowledgment downloaded by this run.
        If IO.Directory.Exists(Application.StartupPath & "\Download") Then
            For Each foundFile As String In My.Computer.FileSystem.GetFiles(Application.StartupPath & "\Download", Microsoft.VisualBasic.FileIO.SearchOption.SearchAllSubDirectories, "*.pdf")
                My.Computer.FileSystem.DeleteFile(foundFile)
            Next
        End If

        Dim intintAsseseeNo As Int32 = intAssesseeNo
        Dim BrowseSelect As String = "Chrome"
        If Not dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length = 0 Then
            BrowseSelect = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
        End If
        Dim dr As DriverforAutomation
        ' Unlike the batch passes, Edge gets its own driver and any unknown browser name starts
        ' IE. Each driver is given the Download folder as its download location.
        Select Case BrowseSelect
            Case "Chrome"
                dr = New DriverforAutomation("Chrome", Application.StartupPath & "\Download\")
            Case "FireFox"
                dr = New DriverforAutomation("FireFox", Application.StartupPath & "\Download\")
            Case "Edge"
                dr = New DriverforAutomation("Edge", Application.StartupPath & "\Download\")
            Case Else
                dr = New DriverforAutomation("IE", Application.StartupPath & "\Download\")
        End Select
        dr.Navigate("https://eportal.incometax.gov.in/iec/foservices/#/login")
        Application.DoEvents()
        Threading.Thread.Sleep(400)
        dr.WaitForElementById("panAdhaarUserId", 30)
        Threading.Thread.Sleep(100)
        dr.ClickById("panAdhaarUserId")
        ' PAN and password come from dtAssessee's first row, the assessee currently loaded, not
        ' from a query.
        dr.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString)
        Threading.Thread.Sleep(200)
        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/section/section[2]/section[1]/section[2]/button")


        ' Polls until the password page appears; an empty URL ends the method.
        Do Until dr.Url.Contains("password")
            If dr.Url = "" Then Exit Sub
            Application.DoEvents()
        Loop

        dr.ClickByXpath("//*[@id='passwordCheckBox']/div/div")


        Threading.Thread.Sleep(300)

        dr.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString)

        Threading.Thread.Sleep(1500)
        dr.SelectAndSendEnterkey("loginPasswordField")
        Threading.Thread.Sleep(500)
        dr.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-password-page/div[1]/div[2]/div[1]/div[5]/button")
        ' Same dashboard poll as the batch return pass, where an invalid password, an empty
        ' mandatory field or an empty URL ends the method.
        Do Until dr.Url.Contains("dashboard")
            If dr.GetContent("body").ToString.Contains("session is currently active") Then
                dr.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If
            If dr.Url.Contains("welcomeScreen") Then
                dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
            If dr.GetContent("body").ToString.Contains("Invalid Password") Then
                Exit Sub
            End If
            If dr.GetContent("body").ToString.Contains("This is a Mandatory Field.") Then
                Exit Sub
            End If
            If dr.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop


        Threading.Thread.Sleep(400)
        ' Opens e-File, its second top-level item, the first sub-entry and then the second entry
        ' of the next panel to reach the ITR status page.
        dr.ClickByXpath("//*[@id='e-File']/span")
        dr.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")

        Threading.Thread.Sleep(400)
        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")
        Threading.Thread.Sleep(400)
        dr.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[2]/span/button")

        Do Until dr.Url.Contains("itrStatus")
            If dr.Url = "" Then
                Exit Sub
            End If
            Application.DoEvents()
        Loop
        Threading.Thread.Sleep(300)

        Dim strD As String
        Dim intrownumber As Integer = 1
        ' Looks at up to five filing cards, numbered 1 to 5 in the XPath, and reads each card's
        ' title.
        Do Until intrownumber > 5
            strD = dr.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/div/mat-card/mat-card-header/div/mat-card-title/div/mat-label")
            ' For example, cboAY "2023-24" matches a card titled "A.Y. 2023-24". The card's type
            ' label is then read to tell original from revised filings.
            If strD = "A.Y. " & cboAY Then

                strD = dr.getInnerTextbyXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/div/mat-card/div/div[1]/div[2]/mat-label")
                ' For an original filing, the card labelled "Original" gets its download button
                ' clicked through two XPaths, one for each layout, and the search stops.
                If blnR = False Then

                    If strD = "Original" Then
                        dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/div/mat-card/div/div[4]/div[2]/div[2]/button")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/mat-card/div/div/div[4]/div[2]/div[2]/button")
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)
                        Exit Do
                    End If
                Else
                    ' For a revised filing, a "Revised" card is clicked the same way. Without Exit
                    ' Do the search goes on through the remaining cards, so a later revised card
                    ' for the same year is clicked as well.
                    If strD = "Revised" Then
                        dr.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/div/mat-card/div/div/div[4]/div[3]/button")
                        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[4]/div[" & intrownumber.ToString & "]/div/mat-card/div/div/div[4]/div[2]/div[2]/button")
                        Application.DoEvents()
                        Threading.Thread.Sleep(500)

                    End If
                End If

            End If
            intrownumber += 1

        Loop

        ' Sets the status filter to its fourth option before copying the dashboard text.
        dr.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-itr-status/div[5]/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]")
        dr.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
        Threading.Thread.Sleep(300)

        Dim str1 As String = dr.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard")

        ' The driver is disposed before parsing, since the rest of the method works only on the
        ' copied text and the downloaded file.
        dr.DisposeForDriver()
        Dim objRetF As New clsReturnFileDetails
        ' PopulateReturnFileDtls fills the return grid from the copied text, and SaveReturnDetails
        ' replaces the stored returns of the shared intAssesseeNo with those grid rows.
        objRetF.PopulateReturnFileDtls(str1)
        objRetF.SaveReturnDetails()
        ' Called directly as well as through the watcher. The PDF is therefore moved even if the
        ' Created event did not run, and the Nothing arguments are never read.
        fswAck_Created(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Moves a downloaded acknowledgment PDF from the Download folder to "e-Return Ack" under
    ''' strSharedFolderPath. It names the file from the shared assessee number, assessment year and
    ''' FileNo, then updates the matching label on frmAssesseeIndex.
    ''' </summary>
    Public Sub fswAck_Created(sender As Object, e As IO.FileSystemEventArgs)
        ' Waits one second before scanning so a file the browser is still writing has time to
        ' finish.
        Threading.Thread.Sleep(1000)
        Dim intAno As Int32 = intAssesseeNo
        Dim STrFilePath As String = Application.StartupPath & "\Download"
        Dim strFileName = System.IO.Path.GetFileName(STrFilePath)

        ' Creates the shared acknowledgment folder on first use so File.Move has a destination.
        If Not IO.Directory.Exists(strSharedFolderPath & "\e-Return Ack\") Then
            IO.Directory.CreateDirectory(strSharedFolderPath & "\e-Return Ack\")
        End If
        Dim dir As String = Application.StartupPath & "\Download\"
        Dim d As New IO.DirectoryInfo(dir)

        ' Lists only the top level of the Download folder, even though the watcher and the earlier
        ' delete include subfolders.
        Dim Files As IO.FileInfo() = d.GetFiles()
        Dim file As IO.FileInfo
        Dim strfile = ""
        For Each file In Files

            ' Each PDF found overwrites strfile, so with several PDFs the one listed last is
            ' moved.
            If file.Extension = ".pdf" Then
                strfile = System.IO.Path.GetFullPath(file.FullName)

            End If

        Next
        ' Without a PDF in the folder, strfile stays "" and nothing is moved or relabelled.
        If strfile.EndsWith(".pdf") Then
            Dim strPath As String = strfile
            Dim strTargetPath = ""
            If blnR = True Then
                If strPath <> "" Then
                    ' Trim applies before the suffix. For example, intAno 57, strAY "2023-24" and
                    ' FileNo "F12" give "57 2023-24 F12 Revised.pdf", while an empty FileNo gives
                    ' "57 2023-24 Revised.pdf".
                    strTargetPath = Trim(strSharedFolderPath & "\e-Return Ack\" & intAno.ToString & " " & strAY.ToString & " " & FileNo) & " Revised.pdf"
                    ' File.Move throws when the destination exists, so an older acknowledgment
                    ' with the same name is deleted first and replaced.
                    If IO.File.Exists(strTargetPath) Then IO.File.Delete(strTargetPath)
                    IO.File.Move(strPath, strTargetPath)
                End If
            Else
                If strPath <> "" Then
                    ' Original filings use the same name without " Revised".
                    strTargetPath = Trim(strSharedFolderPath & "\e-Return Ack\" & intAno.ToString & " " & strAY.ToString & " " & FileNo) & ".pdf"
                    If IO.File.Exists(strTargetPath) Then IO.File.Delete(strTargetPath)
                    IO.File.Move(strPath, strTargetPath)
                End If
            End If
            ' If the moved file is not yet visible at the destination, waits three more seconds
            ' before updating the label.
            If Not IO.File.Exists(strTargetPath) Then
                Threading.Thread.Sleep(3000)

            End If


            ' Updates the label that matches blnR, Label20 for a revised acknowledgment and
            ' Label19 for an original one.
            If blnR = True Then
                frmAssesseeIndex.Label20.Text = "Open Ack (R)"
            Else
                frmAssesseeIndex.Label19.Text = "Open Ack (O)"
            End If
            Application.DoEvents()

            ' After a successful move the source no longer exists. This delete only acts when the
            ' file is still there.
            If IO.File.Exists(strPath) Then
                Threading.Thread.Sleep(1000)
                IO.File.Delete(strPath)
            End If


        End If

    End Sub

    ''' <summary>
    ''' Returns "" for Nothing. Otherwise MySqlHelper.EscapeString backslash-escapes quotes and
    ''' other special characters, so "O'Neil" becomes "O\'Neil" inside the single-quoted SQL
    ''' literals built above.
    ''' </summary>
    Private Function SqlSafeText(ByVal strValue As String) As String
        If strValue Is Nothing Then Return ""
        Return MySqlHelper.EscapeString(strValue)
    End Function

    ''' <summary>
    ''' Returns "" for Nothing. Otherwise every character that is not a digit or a comma is removed,
    ''' so "12, 15;x" becomes "12,15" before it is placed in an IN (...) list.
    ''' </summary>
    Private Function SqlSafeIdList(ByVal strIds As String) As String
        If strIds Is Nothing Then Return ""
        Return Regex.Replace(strIds, "[^0-9,]", "")
    End Function


End Class
