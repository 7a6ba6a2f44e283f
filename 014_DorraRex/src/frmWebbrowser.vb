''' <summary>
''' Drives an embedded browser through the income tax e-filing portal for one task chosen by the
''' shared NavigationVariable, typing the login and form fields the user would otherwise enter by
''' hand. Load picks the start page through WebbrowserNavigation. From then on, every completed page
''' re-enters WebBrowser1_DocumentCompleted, which checks the current URL prefix to work out which
''' step has been reached, then fills fields or clicks the next link. blnLogin makes sure
''' credentials are typed only on the first page. btnUpdate_Click scrapes result tables from the
''' loaded page into grids on other forms, and btnFill repeats the upload-page fill on demand.
''' </summary>
Public Class frmWebbrowser
    ''' <summary>
    ''' True until the first completed page has had its credentials typed; the DocumentCompleted
    ''' branches clear it so later pages in the same session are not overwritten with login values.
    ''' </summary>
    Private blnLogin As Boolean
    Private blnExit As Boolean

    Private Sub frmWebbrowser_Load(sender As Object, e As EventArgs) Handles Me.Load
        ' Any failure during setup, such as a control property throwing, moves on to the next
        ' statement, so the navigation call at the end still runs.
        On Error Resume Next
        ' Reset on each load so a reopened form logs in again on its first page.
        blnLogin = True
        blnExit = False
        ' Keeps script errors on the portal's pages from raising dialogs in the middle of the
        ' automated flow.
        WebBrowser1.ScriptErrorsSuppressed = True

        ' Hidden by default; only the AddCA and UploadForm navigations turn it back on, and
        ' DocumentCompleted shows it again once the upload page link has been clicked.
        btnFill.Visible = False
        ' The panel is shown only when the shared value is 4 or 5, and hidden for every other
        ' value.
        If DorraRex.NavigationVariable = 4 Or DorraRex.NavigationVariable = 5 Then
            Panel1.Visible = True
        Else
            Panel1.Visible = False
        End If
        ' Starting the first navigation is what sets DocumentCompleted off, and that handler does
        ' the rest of the work.
        WebbrowserNavigation(NavigationVariable)

    End Sub

    ''' <summary>
    ''' Maps the requested task to its first URL. The login tasks all open the portal login page;
    ''' the approval, uploaded and acknowledgement tasks add nextPage=myReturn to the query. Any
    ''' value not listed navigates nowhere, so DocumentCompleted never runs.
    ''' </summary>
    Private Sub WebbrowserNavigation(NavigationVariable As DorraRex.NavigationWindow)
        Select Case NavigationVariable
            Case DorraRex.NavigationWindow.AddCA
                ' AddCA and UploadForm open the same plain login page; they differ only in the
                ' DocumentCompleted case that runs afterwards.
                btnFill.Visible = True
                WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?")
            Case DorraRex.NavigationWindow.UploadForm
                btnFill.Visible = True
                WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?")

            Case DorraRex.NavigationWindow.ApproveForm
                WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=myReturn")

            Case DorraRex.NavigationWindow.UploadedForm
                WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=myReturn")
            Case DorraRex.NavigationWindow.ACKDetails
                WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=myReturn")

            ' The update download opens the product updates page while the form stays hidden;
            ' DocumentCompleted case 6 then finds the setup link and closes the form.
            Case DorraRex.NavigationWindow.DownloadUpdate
                WebBrowser1.Navigate("https://products.vendor.example/TaxPro/ProductUpdates.aspx")
                Me.Visible = False


        End Select
    End Sub


    ''' <summary>
    ''' Runs once for each page the browser finishes loading, so each case is written as a sequence
    ''' of URL-prefix checks: every pass handles whatever page is current, and a click or Navigate
    ''' starts the next pass. The cases test the numeric value of the same shared
    ''' NavigationVariable.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted


        Select Case DorraRex.NavigationVariable
            Case 1
                ' First page of the session is the login page, so the assessee's stored user ID,
                ' password and date fields are typed there once.
                If blnLogin = True Then
                    WebBrowser1.Document.GetElementById("userName").InnerText = strAssesseeUserID
                    WebBrowser1.Document.GetElementById("password").InnerText = strAssesseeUserPassword
                    WebBrowser1.Document.GetElementById("dob").InnerText = strAssesseeUserDOI
                    blnLogin = False

                End If
                ' Once the account home page (whose URL carries a session ID) is reached, the link
                ' to the add-CA page is followed.
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID=") And DorraRex.NavigationVariable = 1 Then

                    For Each Link As Object In WebBrowser1.Document.Links

                        ' Matching on the href prefix rather than the full URL allows for the
                        ' session ID that follows ID=.
                        If Link.GetAttribute("href").StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/addCa.html?ID=") Then
                            WebBrowser1.Navigate(Link.GetAttribute("href"))
                            ' Exit Select leaves the whole case, so the addCALink check below is
                            ' skipped for this page; the new navigation fires another pass where
                            ' that check matches.
                            Exit Select

                        End If
                    Next
                End If
                ' On the add-CA form, the membership number comes from the 3CB/3CD text box or the
                ' 3CA text box, depending on blnForm3CB3CD.
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/addCALink.html?ID=") Then

                    If blnForm3CB3CD Then
                        WebBrowser1.Document.GetElementById("memNumber").InnerText = frm3CB3CD.txtMembershipNo.Text
                    Else
                        WebBrowser1.Document.GetElementById("memNumber").InnerText = frm3CB3CD.txt3CAMembershipNo.Text
                    End If

                    ' Setting InnerText from code does not fire the page's change handler, so it
                    ' is invoked by hand to let the page react to the new number.
                    WebBrowser1.Document.GetElementById("memNumber").InvokeMember("onchange")
                    Dim selectedIndex As String

                    ' Converts the form code to its position in this page's form dropdown, e.g.
                    ' "3CEB" selects index 6. The positions differ from the upload page's list
                    ' further down.
                    Select Case strForm
                        Case "3CA"
                            selectedIndex = 2
                        Case "3CB"
                            selectedIndex = 3
                        Case "3CEB"
                            selectedIndex = 6

                        Case "10B"
                            selectedIndex = 8
                        Case "10BB"
                            selectedIndex = 9
                        Case Else

                    End Select
                    WebBrowser1.Document.GetElementById("addCAAction_formName").SetAttribute("selectedIndex", selectedIndex)

                    ' Starts at 0 so any assessment year outside the four listed leaves the
                    ' dropdown at its first entry; "2014-15", for example, gives index 3.
                    Dim intSelectedIndexAY As Integer = 0

                    Select Case strAY
                        Case "2016-17"
                            intSelectedIndexAY = 1
                        Case "2015-16"
                            intSelectedIndexAY = 2
                        Case "2014-15"
                            intSelectedIndexAY = 3
                        Case "2013-14"
                            intSelectedIndexAY = 4


                    End Select

                    WebBrowser1.Document.GetElementById("addCAAction_assessmentYear").SetAttribute("selectedIndex", intSelectedIndexAY)

                End If

            ' Upload flow: logs in with the user's own stored credentials rather than the
            ' assessee's.
            Case 2
                If blnLogin = True Then
                    WebBrowser1.Document.GetElementById("userName").InnerText = strUserID
                    WebBrowser1.Document.GetElementById("password").InnerText = strUserPassword
                    WebBrowser1.Document.GetElementById("dob").InnerText = strUserDOI
                    blnLogin = False

                End If
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID=") And DorraRex.NavigationVariable = 2 Then

                    For Each Link As Object In WebBrowser1.Document.Links

                        If Link.GetAttribute("href").StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/UploadFormsHome.html?ID=") Then
                            ' Clicking the link instead of calling Navigate uses the page's own
                            ' handler. Exit For stops after the first match, and the upload page
                            ' is then filled on the next pass once it has loaded.
                            Link.InvokeMember("click")
                            btnFill.Visible = True

                            Exit For

                        End If
                    Next
                End If
                ' Fills the assessee and auditor PAN boxes from the upload-return form, then
                ' chooses the form type. Here "3CA" is index 1 and "29B" is index 7; after each
                ' choice the page's change handler is raised so it can update dependent fields.
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/UploadFormsHome.html?ID=") Then
                    WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_panNumber").InnerText = frmUploadReturn.txtAssesseePAN.Text
                    WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_caPanNumber").InnerText = frmUploadReturn.txtAuditorPAN.Text
                    If strForm = "3CA" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "1")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")
                    ElseIf strForm = "3CB" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "2")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    ElseIf strForm = "3CEB" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "3")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    ElseIf strForm = "6B" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "4")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    ElseIf strForm = "10B" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "5")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    ElseIf strForm = "10BB" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "6")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    ElseIf strForm = "29B" Then
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "7")
                        WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

                    End If
                    ' Financial-year dropdown: "2016-17" gives 1, "2015-16" gives 2 and "2014-15"
                    ' gives 3. Other years leave the selection as the page set it.
                    Select Case strAY
                        Case "2016-17"
                            WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "1")
                        Case "2015-16"
                            WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "2")
                        Case "2014-15"
                            WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "3")
                    End Select
                    ' Picks the first option after the placeholder in the filing-type list and
                    ' raises onchange so the page applies it.
                    WebBrowser1.Document.GetElementById("filingType").SetAttribute("selectedIndex", "1")
                    WebBrowser1.Document.GetElementById("filingType").RaiseEvent("onchange")

                End If
            ' Approval flow: logs in as the assessee, then on account home clicks the
            ' approval-of-forms link.
            Case 3
                If blnLogin = True Then
                    WebBrowser1.Document.GetElementById("userName").InnerText = strAssesseeUserID
                    WebBrowser1.Document.GetElementById("password").InnerText = strAssesseeUserPassword
                    WebBrowser1.Document.GetElementById("dob").InnerText = strAssesseeUserDOI
                    blnLogin = False

                End If
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then

                    For Each Link As Object In WebBrowser1.Document.Links
                        If Link.getAttribute("href").ToString().StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ApprovalOfFormsLink.html?ID=") Then

                            Link.InvokeMember("click")
                            ' When the link is found, the case ends right after the click. The
                            ' request-list form below is only touched on a home page that has no
                            ' such link.
                            Exit Select
                        End If

                    Next
                    ' Sets the "opt" field of the ViewMyRequestList form to 1 and marks the flow
                    ' finished.
                    Dim View As HtmlElement = WebBrowser1.Document.Forms("ViewMyRequestList")
                    View.All("opt").SetAttribute("value", 1)
                    blnExit = True

                End If
            ' Uploaded-list flow: takes credentials from the uploaded-return list form's text
            ' boxes, not from the shared strings.
            Case 4
                If blnLogin = True Then
                    WebBrowser1.Document.GetElementById("userName").InnerText = frmUploadedReturnLIst.txtUserID.Text
                    WebBrowser1.Document.GetElementById("password").InnerText = frmUploadedReturnLIst.txtPassword.Text
                    WebBrowser1.Document.GetElementById("dob").InnerText = frmUploadedReturnLIst.txtDOB.Text
                    blnLogin = False
                End If

                ' On account home, clicks the CA request-list link and ends this pass; the year
                ' filter is set on a later pass.
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then

                    For Each Link As Object In WebBrowser1.Document.Links
                        If Link.getAttribute("href").ToString().StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/RequestListCADtlsLink.html?ID=") Then

                            Link.InvokeMember("click")
                            Exit Select
                        End If
                    Next

                End If

                Dim View As HtmlElement = WebBrowser1.Document.Forms("ViewMyRequestList")
                ' Runs on every pass of this case that the link click above did not end. It maps
                ' the assessment year to the search dropdown, from "2016-17" as 1 to "2012-13" as
                ' 5.
                Select Case strAY
                    Case "2016-17"
                        WebBrowser1.Document.GetElementById("RequestListCADtls_searchCriteria_asstYear").SetAttribute("selectedIndex", "1")
                    Case "2015-16"
                        WebBrowser1.Document.GetElementById("RequestListCADtls_searchCriteria_asstYear").SetAttribute("selectedIndex", "2")
                    Case "2014-15"
                        WebBrowser1.Document.GetElementById("RequestListCADtls_searchCriteria_asstYear").SetAttribute("selectedIndex", "3")
                    Case "2013-14"
                        WebBrowser1.Document.GetElementById("RequestListCADtls_searchCriteria_asstYear").SetAttribute("selectedIndex", "4")
                    Case "2012-13"
                        WebBrowser1.Document.GetElementById("RequestListCADtls_searchCriteria_asstYear").SetAttribute("selectedIndex", "5")
                End Select

                blnExit = True

            ' Acknowledgement flow: logs in as the assessee and on account home opens the e-filed
            ' records view; the table there is read later by btnUpdate_Click.
            Case 5
                If blnLogin = True Then
                    WebBrowser1.Document.GetElementById("userName").InnerText = strAssesseeUserID
                    WebBrowser1.Document.GetElementById("password").InnerText = strAssesseeUserPassword
                    WebBrowser1.Document.GetElementById("dob").InnerText = strAssesseeUserDOI
                    blnLogin = False

                End If
                If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then

                    For Each Link As Object In WebBrowser1.Document.Links
                        If Link.getAttribute("href").ToString().StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewEfiledRecords.html?ID=") Then

                            Link.InvokeMember("click")
                            Exit Select
                        End If
                    Next

                End If

            ' Update download: scans every link on the updates page for the setup-file prefix and
            ' navigates to each one that matches.
            Case 6
                For Each Link As Object In WebBrowser1.Document.Links

                    If Link.GetAttribute("href").StartsWith("http://vendor.example/Updates/TaxPro%20Audit%20Setup%20ver%20") Then
                        WebBrowser1.Navigate(Link.GetAttribute("href"))
                        ' Setting the shared value to 0 sends the next completed page into Case
                        ' Else, which closes the form once the download navigation has run.
                        DorraRex.NavigationVariable = 0
                    End If
                Next


            ' Any value without its own case, including the 0 set by case 6, closes the browser
            ' form.
            Case Else
                Me.Close()
        End Select

    End Sub

    ''' <summary>
    ''' Scrapes rows out of every table on the current page into a grid. p is the next output row; k
    ''' is the column index used by the generic branch.
    ''' </summary>
    Private Sub btnUpdate_Click(sender As Object, e As EventArgs) Handles btnUpdate.Click

        Dim l As Integer = 0
        Dim p As Integer = 0
        Dim k As Integer = 0


        ' Setting RowCount to 0 first clears every old row, and 10 then gives a fresh set of empty
        ' rows to fill.
        frmReturnDetails.sprReturnDetails_Sheet1.RowCount = 0
        frmReturnDetails.sprReturnDetails_Sheet1.RowCount = 10

        Select Case DorraRex.NavigationVariable
            Case 5
                ' Acknowledgement records (value 5): only elements with exactly 8 children are
                ' treated as data rows.
                If WebBrowser1.Document.GetElementsByTagName("table") IsNot Nothing Then
                    Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("table")

                    For Each el1 As HtmlElement In collection

                        For Each el As HtmlElement In el1.All
                            For Each el2 As HtmlElement In el.All
                                If Trim(el2.InnerText) = "" Then
                                ElseIf el2.InnerText = Nothing Then
                                Else
                                    If el2.CanHaveChildren And el2.Children.Count = 8 Then
                                        k = 0
                                        l = 0
                                        ' Grows the grid one row at a time once p passes the last
                                        ' index; with 10 rows, the eleventh match (p = 10 > 9)
                                        ' raises RowCount to 11.
                                        If p > frmReturnDetails.sprReturnDetails_Sheet1.RowCount - 1 Then
                                            frmReturnDetails.sprReturnDetails_Sheet1.RowCount += 1
                                        End If
                                        ' A row whose second cell reads "A.Y." is the header and
                                        ' is skipped without advancing p. Only rows whose third
                                        ' cell mentions 3CA or 3CB are kept.
                                        If el2.Children(1).InnerText = "A.Y." Then

                                        ElseIf el2.Children(2).InnerText.ToString.Contains("3CA") Or el2.Children(2).InnerText.ToString.Contains("3CB") Then
                                            ' Column 0 is the assessee's first, middle and last
                                            ' name joined by spaces. The later columns reorder the
                                            ' page cells (third, second, first, fourth, fifth,
                                            ' seventh, eighth), so the sixth page cell is left
                                            ' out.
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 0).Text = frm3CB3CD.txt3CDFName.Text + " " + frm3CB3CD.txt3CDMName.Text + " " + frm3CB3CD.txt3CDLName.Text
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 1).Text = el2.Children(2).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 2).Text = el2.Children(1).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 3).Text = el2.Children(0).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 4).Text = el2.Children(3).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 5).Text = el2.Children(4).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 6).Text = el2.Children(6).InnerText
                                            frmReturnDetails.sprReturnDetails_Sheet1.Cells(p, 7).Text = el2.Children(7).InnerText

                                            ' Advances only after a row is written, so skipped
                                            ' rows leave no gaps.
                                            p += 1
                                        End If

                                    End If
                                End If
                            Next


                        Next


                    Next

                End If

            ' Every other value: rows of exactly 5 children are copied as they are, one cell per
            ' column, into the uploaded-return grid.
            Case Else
                If WebBrowser1.Document.GetElementsByTagName("table") IsNot Nothing Then

                    Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("table")

                    For Each el1 As HtmlElement In collection

                        For Each el As HtmlElement In el1.All
                            For Each el2 As HtmlElement In el.All
                                If Trim(el2.InnerText) = "" Then
                                ElseIf el2.InnerText = Nothing Then
                                Else
                                    ' Rows containing "Select" or "Assessee Name" are header or
                                    ' control rows and are left out.
                                    If el2.CanHaveChildren And el2.Children.Count = 5 And el2.InnerText.Contains("Select") = False And el2.InnerText.Contains("Assessee Name") = False Then
                                        k = 0
                                        l = 0
                                        If p > frmUploadedReturnLIst.sprReturnDetails_Sheet1.RowCount - 1 Then
                                            frmUploadedReturnLIst.sprReturnDetails_Sheet1.RowCount += 1
                                        End If
                                        ' k runs 0 to 4 across the five cells, so page order
                                        ' matches grid column order.
                                        For Each childElement As HtmlElement In el2.Children

                                            frmUploadedReturnLIst.sprReturnDetails_Sheet1.Cells(p, k).Text = childElement.InnerText
                                            k += 1
                                        Next
                                        p += 1
                                    End If

                                End If
                            Next


                        Next


                    Next

                End If

        End Select
    End Sub

    ''' <summary>
    ''' Repeats the upload-page fill from DocumentCompleted case 2 on request, but only while the
    ''' browser is on the upload page; on any other page it does nothing.
    ''' </summary>
    Private Sub Button1_Click(sender As Object, e As EventArgs) Handles btnFill.Click
        If WebBrowser1.Document.Url.AbsoluteUri.StartsWith("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/UploadFormsHome.html?ID=") Then
            WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_panNumber").InnerText = frmUploadReturn.txtAssesseePAN.Text
            WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_caPanNumber").InnerText = frmUploadReturn.txtAuditorPAN.Text
            If strForm = "3CA" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "1")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")
            ElseIf strForm = "3CB" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "2")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            ElseIf strForm = "3CEB" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "3")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            ElseIf strForm = "6B" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "4")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            ElseIf strForm = "10B" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "5")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            ElseIf strForm = "10BB" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "6")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            ElseIf strForm = "29B" Then
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").SetAttribute("selectedIndex", "7")
                WebBrowser1.Document.GetElementById("UploadForms_formDetailsBean_formName").RaiseEvent("onchange")

            End If
            Select Case strAY
                Case "2016-17"
                    WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "1")
                Case "2015-16"
                    WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "2")
                Case "2014-15"
                    WebBrowser1.Document.GetElementById("finYear").SetAttribute("selectedIndex", "3")
            End Select
            WebBrowser1.Document.GetElementById("filingType").SetAttribute("selectedIndex", "1")
            WebBrowser1.Document.GetElementById("filingType").RaiseEvent("onchange")

        End If
    End Sub
End Class
