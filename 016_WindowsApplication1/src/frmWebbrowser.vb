''' <summary>
''' Drives an embedded WebBrowser through tax web pages, filling forms and fetching files from
''' values the user entered on other forms. DocumentCompleted does most of the work. On a payment
''' page whose address starts with a fixed prefix, it copies fields from frmChallan281 or
''' frmChallan280, chosen by lblChallan. On the 26AS pages it steers the browser to the view page,
''' picks the assessment year and view type, and then downloads or submits according to the
''' frmUtility flags. Navigating saves any address containing "reqTime" as a zip instead of showing
''' it, and NewWindow turns pop-ups back into the same control. strID is taken from any loaded
''' address holding "ID=" and is later sent in the logout address when the form closes.
''' </summary>
Public Class frmWebbrowser
    ''' <summary>
    ''' Removes the WinINet cache entry for the given URL. The "A" entry point takes an ANSI string,
    ''' which is how a VB Declare passes String by default.
    ''' </summary>
    Private Declare Function DeleteUrlCacheEntry Lib "Wininet.dll" Alias "DeleteUrlCacheEntryA" _
    (ByVal lpszUrlName As String) As Long
    ''' <summary>
    ''' Filled by DocumentCompleted from the last loaded address that contains "ID=", and appended
    ''' to the logout address in lblClose_Click; it stays Nothing until such a page loads.
    ''' </summary>
    Dim strID As String
    Private Sub frmWebbrowser_Load(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles Me.Load

        ' Stops script errors on the visited pages from raising dialog boxes that would halt the
        ' automated filling.
        Me.WebBrowser1.ScriptErrorsSuppressed = True

    End Sub

    ''' <summary>
    ''' Runs after every page or frame load, so each branch first checks which page is showing.
    ''' Several If blocks follow in sequence, so one load can pass through more than one branch.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' On Error Resume Next
        Dim strSubTax As String = ""

        If lblChallan.Text = "281" And Strings.Left(e.Url.ToString, 55) = "https://onlineservices.tin.egov-nsdl.com/etaxnew/PopSer" Then

            If frmChallan281.rdoTDS1.Checked Then
                strSubTax = "200"
            ElseIf frmChallan281.rdoTDS2.Checked Then
                strSubTax = "400"
            End If
            ' Pumps messages until the control stops loading, then waits for ReadyState Complete,
            ' so the form elements exist before they are written.
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While

            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
            Loop
            ' MajorHead is a radio group reached by index: element 0 gets "0020" when rdoCompany
            ' is checked, and element 1 gets "0021" otherwise.
            If frmChallan281.rdoCompany.Checked Then
                WebBrowser1.Document.Forms("tax281").DomElement("MajorHead")(0).value = "0020"
                WebBrowser1.Document.Forms("tax281").DomElement("MajorHead")(0).Checked = True

            Else
                WebBrowser1.Document.Forms("tax281").DomElement("MajorHead")(1).value = "0021"
                WebBrowser1.Document.Forms("tax281").DomElement("MajorHead")(1).Checked = True

            End If
            ' Only "200" selects the first MinorHead radio. Anything else, including the empty
            ' string when neither TDS option is checked, selects the second radio and writes
            ' strSubTax into it.
            If strSubTax = "200" Then
                WebBrowser1.Document.Forms("tax281").DomElement("MinorHead")(0).value = strSubTax
                WebBrowser1.Document.Forms("tax281").DomElement("MinorHead")(0).Checked = True
            Else
                WebBrowser1.Document.Forms("tax281").DomElement("MinorHead")(1).value = strSubTax
                WebBrowser1.Document.Forms("tax281").DomElement("MinorHead")(1).Checked = True
            End If
            WebBrowser1.Document.Forms("tax281").DomElement("Add_Line1").value = frmChallan281.txtAddress1.Text    'Address 1
            WebBrowser1.Document.Forms("tax281").DomElement("Add_Line2").value = frmChallan281.txtAddress2.Text    'Address 2
            WebBrowser1.Document.Forms("tax281").DomElement("Add_Line3").value = frmChallan281.txtAddress3.Text    'Address 3
            WebBrowser1.Document.Forms("tax281").DomElement("Add_Line4").value = frmChallan281.txtAddress4.Text    'Address 4
            WebBrowser1.Document.Forms("tax281").DomElement("Add_Line5").value = frmChallan281.txtAddress5.Text    'Address 5
            WebBrowser1.Document.Forms("tax281").DomElement("Add_PIN").value = frmChallan281.txtPIN.Text  'PIN
            ' The encoded state code is read as a 1-based number and shifted to the 0-based
            ' SelectedIndex, so a code of "5" selects index 4. A non-numeric result makes Val
            ' return 0, giving index -1.
            WebBrowser1.Document.Forms("tax281").DomElement("Add_State").SelectedIndex = Val(EncodeStateForEpayment2(frmChallan281.cboState.Text)) - 1
            WebBrowser1.Document.Forms("tax281").DomElement("TAN").value = frmChallan281.txtTAN.Text

            ' Only the first three characters of the chosen nature of payment are encoded, so the
            ' combo text must be at least three characters long or Substring throws.
            WebBrowser1.Document.Forms("tax281").DomElement("NaturePayment").value = EncodeNatureOfPayment(frmChallan281.cboPaymentNature.Text.Substring(0, 3))
            ' Focusing and blurring around the assignment fires the TAN field's focus and blur
            ' handlers in the page, as typing would. The value is then written once more with
            ' focus left on the field.
            WebBrowser1.Document.Forms("tax281").DomElement("TAN").focus()
            WebBrowser1.Document.Forms("tax281").DomElement("TAN").value = frmChallan281.txtTAN.Text
            WebBrowser1.Document.Forms("tax281").DomElement("TAN").blur()

            WebBrowser1.Document.Forms("tax281").DomElement("TAN").focus()
            WebBrowser1.Document.Forms("tax281").DomElement("TAN").value = frmChallan281.txtTAN.Text  'TAN

            ' Focus is moved to each contact field before it is filled, so the page sees the same
            ' focus changes a user would cause.
            WebBrowser1.Document.Forms("tax281").DomElement("Add_EMAIL").focus()
            WebBrowser1.Document.Forms("tax281").DomElement("Add_EMAIL").value = frmChallan281.txtEmailID.Text 'Email ID
            WebBrowser1.Document.Forms("tax281").DomElement("Add_MOBILE").focus()
            WebBrowser1.Document.Forms("tax281").DomElement("Add_MOBILE").value = frmChallan281.txtMobileNo.Text 'Mobile Number

            ' The page's visible text decides how the year list is indexed. If "2022-23" appears
            ' anywhere in the body, GetChallanAYIndex is used as is. Otherwise the index is one
            ' lower, and choosing "2022-23" leaves the list untouched.
            Dim strBody = WebBrowser1.Document.Body.InnerText
            If InStr(1, strBody, "2022-23", vbTextCompare) > 0 Then
                WebBrowser1.Document.Forms("tax281").DomElement("AssessYear").SelectedIndex = GetChallanAYIndex(frmChallan281.cboAY.Text)
            Else
                If frmChallan281.cboAY.Text <> "2022-23" Then
                    WebBrowser1.Document.Forms("tax281").DomElement("AssessYear").SelectedIndex = GetChallanAYIndex(frmChallan281.cboAY.Text) - 1
                End If
            End If
        ElseIf lblChallan.Text = "280" And Strings.Left(e.Url.ToString, 55) = "https://onlineservices.tin.egov-nsdl.com/etaxnew/PopSer" Then
            ' The first checked option wins, in this order; if none is checked, strSubTax stays
            ' empty and no MinorHead_1 radio is chosen below.
            If frmChallan280.rdoAdvTx.Checked Then
                strSubTax = "100"
            ElseIf frmChallan280.rdoSurtax.Checked Then
                strSubTax = "102"
            ElseIf frmChallan280.rdoSelfAssessTax.Checked Then
                strSubTax = "300"
            ElseIf frmChallan280.rdoDomestic.Checked Then
                strSubTax = "106"
            ElseIf frmChallan280.rdoRegAssessmentTax.Checked Then
                strSubTax = "400"
            ElseIf frmChallan280.rdoUnitHolder.Checked Then
                strSubTax = "107"
            End If
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While
            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop

            ' Setting Checked does not run the radio's click handler, so onClick is called
            ' directly to let the page react to the choice.
            If frmChallan280.rdoCorpTax.Checked Then
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(0).value = "0020"
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(0).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(0).onClick()
            Else
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(1).value = "0021"
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(1).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MajorHead_1")(1).onClick()
            End If
            ' Code to radio index: 100→0, 102→1, 106→2, 107→3, 300→6, 400→7. Indexes 4 and 5 are
            ' never chosen here.
            If strSubTax = "100" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(0).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(0).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(0).onClick()
            ElseIf strSubTax = "102" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(1).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(1).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(1).onClick()
            ElseIf strSubTax = "106" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(2).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(2).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(2).onClick()
            ElseIf strSubTax = "300" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(6).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(6).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(6).onClick()
            ElseIf strSubTax = "400" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(7).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(7).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(7).onClick()
            ElseIf strSubTax = "107" Then
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(3).value = strSubTax
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(3).Checked = True
                WebBrowser1.Document.Forms("tax280").DomElement("MinorHead_1")(3).onClick()
            End If
            WebBrowser1.Document.Forms("tax280").DomElement("Add_Line1").value = frmChallan280.txtAddress1.Text    'Address 1
            WebBrowser1.Document.Forms("tax280").DomElement("Add_Line2").value = frmChallan280.txtAddress2.Text    'Address 2
            WebBrowser1.Document.Forms("tax280").DomElement("Add_Line3").value = frmChallan280.txtAddress3.Text    'Address 3
            WebBrowser1.Document.Forms("tax280").DomElement("Add_Line4").value = frmChallan280.txtAddress4.Text    'Address 4
            WebBrowser1.Document.Forms("tax280").DomElement("Add_Line5").value = frmChallan280.txtAddress5.Text    'Address 5
            WebBrowser1.Document.Forms("tax280").DomElement("Add_PIN").value = frmChallan280.txtPIN.Text  'PIN
            ' Assigning SelectedIndex from code does not fire the change event, so onchange is
            ' called by hand after the state and the assessment year are set. The state index uses
            ' the same 1-based-to-0-based shift as the 281 branch.
            WebBrowser1.Document.Forms("tax280").DomElement("Add_State_1").SelectedIndex = Val(EncodeStateForEpayment2(frmChallan280.cboState.Text)) - 1
            WebBrowser1.Document.Forms("tax280").DomElement("Add_State_1").onchange()
            WebBrowser1.Document.Forms("tax280").DomElement("AssessYear_1").SelectedIndex = GetChallanAYIndex(frmChallan280.cboAY.Text)
            WebBrowser1.Document.Forms("tax280").DomElement("AssessYear_1").onchange()
            WebBrowser1.Document.Forms("tax280").DomElement("PAN").value = frmChallan280.txtPAN.Text  'PAN
            ' Waits again, because the handlers just invoked may start loading before the PAN is
            ' re-entered.
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While

            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete

            Loop
            ' The PAN is written a second time between focus and blur so the page's PAN field
            ' handlers run on it. After that, submit is called on the element named HOME in the
            ' form.
            WebBrowser1.Document.Forms("tax280").DomElement("PAN").focus()
            WebBrowser1.Document.Forms("tax280").DomElement("PAN").value = frmChallan280.txtPAN.Text 'Pan
            WebBrowser1.Document.Forms("tax280").DomElement("PAN").blur()
            WebBrowser1.Document.Forms("tax280").DomElement("HOME").submit()
            WebBrowser1.Document.Forms("tax280").DomElement("Add_EMAIL").focus()
            WebBrowser1.Document.Forms("tax280").DomElement("Add_EMAIL").value = frmChallan280.txtEmailID.Text 'Email ID
            WebBrowser1.Document.Forms("tax280").DomElement("Add_MOBILE").focus()
            WebBrowser1.Document.Forms("tax280").DomElement("Add_MOBILE").value = frmChallan280.txtMobileNo.Text 'Mobile Number
            ' If the body text contains "2017-18", the combo text itself is assigned to
            ' SelectedIndex. Otherwise GetAYIndex minus one is used, except when the combo reads
            ' "2017-2018".
            Dim strBody = WebBrowser1.Document.Body.InnerText
            If InStr(1, strBody, "2017-18", vbTextCompare) > 0 Then
                WebBrowser1.Document.Forms("tax280").DomElement("AssessYear_1").SelectedIndex = frmChallan280.cboAY.Text
            Else
                If frmChallan280.cboAY.Text <> "2017-2018" Then
                    WebBrowser1.Document.Forms("tax280").DomElement("AssessYear_1").SelectedIndex = GetAYIndex(frmChallan280.cboAY.Text) - 1
                End If
            End If

            ' Fires onchange on the year list by element id so the page applies the final
            ' selection, then waits for any resulting load.
            WebBrowser1.Document.GetElementById("AssessYear_1").RaiseEvent("onchange")
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While
            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
            Loop
        End If
        ' The welcome page is not filled; the browser is sent straight to the view page, whose own
        ' DocumentCompleted pass does the work. Each If runs one DoEvents at most and does not
        ' wait.
        If WebBrowser1.Url.ToString = "https://services.tdscpc.gov.in/serv/tapn/welcome26AS.xhtml" Then
            WebBrowser1.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
            If WebBrowser1.IsBusy Then System.Windows.Forms.Application.DoEvents()
            If WebBrowser1.ReadyState <> WebBrowserReadyState.Complete Then Application.DoEvents()
        End If
        ' The third-party view page is redirected to the same view page.
        If WebBrowser1.Url.ToString = "https://services.tdscpc.gov.in/serv/tapn/view26ASThrdPrty.xhtml" Then
            WebBrowser1.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
        End If
        If WebBrowser1.Url.ToString = "https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml" Then
            ' Year to dropdown index: "2020-21" → 12, and each earlier year is one less, down to
            ' "2009-10" → 1. Any other value of strAY leaves the dropdown as it is.
            Select Case strAY
                Case "2020-21"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "12")
                Case "2019-20"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "11")
                Case "2018-19"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "10")
                Case "2017-18"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "9")
                Case "2016-17"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "8")
                Case "2015-16"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "7")
                Case "2014-15"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "6")
                Case "2013-14"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "5")
                Case "2012-13"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "4")
                Case "2011-12"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "3")
                Case "2010-11"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "2")
                Case "2009-10"
                    WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "1")


            End Select

            ' View type index 2 is chosen and its change handler raised, then the code waits for
            ' the page to finish reacting before looking for buttons.
            WebBrowser1.Document.GetElementById("viewType").SetAttribute("selectedIndex", "2")
            WebBrowser1.Document.GetElementById("viewType").RaiseEvent("onchange")
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While
            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop
            Dim element As HtmlElement
            Dim elements As HtmlElementCollection
            ' Every input whose value is exactly "View / Download" is clicked; with no match,
            ' nothing is clicked and the code goes on.
            elements = WebBrowser1.Document.GetElementsByTagName("input")
            For Each element In elements
                If element.GetAttribute("value").Equals("View / Download") Then
                    element.InvokeMember("Click")
                End If
            Next element

            ' Picks the year again when any 26AS flag is set. The import flag uses strAY. The text
            ' flag also uses strAY while frmQuickLinks is hidden. In every other case
            ' frmQuickLinks.cboAY is used, with the same year-to-index table as above.
            If frmUtility.bln26ASText Or frmUtility.bln26ASPDF Or frmUtility.bln26ASImport Then
                Dim stAY As String
                If frmUtility.bln26ASImport Then
                    stAY = strAY
                ElseIf frmQuickLinks.Visible = False And frmUtility.bln26ASText Then
                    stAY = strAY
                Else
                    stAY = frmQuickLinks.cboAY.Text
                End If

                Select Case stAY
                    Case "2020-21"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "12")
                    Case "2019-20"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "11")
                    Case "2018-19"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "10")
                    Case "2017-18"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "9")
                    Case "2016-17"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "8")
                    Case "2015-16"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "7")
                    Case "2014-15"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "6")
                    Case "2013-14"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "5")
                    Case "2012-13"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "4")
                    Case "2011-12"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "3")
                    Case "2010-11"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "2")
                    Case "2009-10"
                        WebBrowser1.Document.All.Item("AssessmentYearDropDown").SetAttribute("selectedIndex", "1")
                End Select

            End If

            ' View type index 2 is used for text and for import, and index 3 for PDF. With no flag
            ' set, the index chosen earlier stays and onchange is fired again.
            If frmUtility.bln26ASText Then
                WebBrowser1.Document.GetElementById("viewType").SetAttribute("selectedIndex", "2")
            ElseIf frmUtility.bln26ASPDF Then
                WebBrowser1.Document.GetElementById("viewType").SetAttribute("selectedIndex", "3")

            ElseIf frmUtility.bln26ASImport Then

                WebBrowser1.Document.GetElementById("viewType").SetAttribute("selectedIndex", "2")

            End If
            WebBrowser1.Document.GetElementById("viewType").RaiseEvent("onchange")
            While WebBrowser1.IsBusy
                Application.DoEvents()
            End While
            Do Until WebBrowser1.ReadyState = WebBrowserReadyState.Complete
                Application.DoEvents()
            Loop

            ' A text download runs only while frmQuickLinks is visible. The file is saved as
            ' TaxCredit\<PAN>-<strAYLeft>.Zip under the application folder, so PAN "P" and year
            ' part "Y" give TaxCredit\P-Y.Zip. The cache entry is removed first, then the message
            ' is shown, and frmUtility and this form are closed.
            If frmUtility.bln26ASText Then
                If frmQuickLinks.Visible = True Then
                    Dim strUrl As String = "https://services.tdscpc.gov.in/serv/tapn/srv/TDS26ASServlet?reqtype=GetTaxPayer&assessYear=" & frmQuickLinks.txtPAN.Text & "-" & strAYLeft & ".Zip"
                    DeleteUrlCacheEntry(strUrl)
                    strUrl = "https://services.tdscpc.gov.in/serv/tapn/srv/TDS26ASServlet?reqtype=GetTaxPayer&assessYear=" & strAYLeft & "&viewType=Text"
                    Dim sAddress = Application.StartupPath & "\TaxCredit" & "\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".Zip"
                    Call InternetGetFile(strUrl, sAddress, False)
                    ShowMessage("File Downloaded in ('" & sAddress.ToString & "') ")
                    frmUtility.lblClose_Click(sender, e)
                    Me.Close()
                End If
            ElseIf frmUtility.bln26ASPDF Then


            ElseIf frmUtility.bln26ASImport Then
                ' SendKeys sends Enter to whatever window has focus, so this form must be active
                ' for the key to reach btnSubmit.
                WebBrowser1.Document.GetElementById("btnSubmit").Focus()
                System.Windows.Forms.SendKeys.Send("{Enter}")
            End If
        End If

        ' Split on "=" keeps the text between the first and second "=", so an address ending
        ' "x.html?ID=abc&k=1" stores "abc&k".
        If WebBrowser1.Url.ToString.Contains("ID=") Then
            strID = WebBrowser1.Url.ToString.Split("="c)(1)
        End If
    End Sub

    ''' <summary>
    ''' Any navigation whose address contains "reqTime" is downloaded to
    ''' TaxCredit\&lt;PAN&gt;-&lt;strAYLeft&gt;.Zip after its cache entry is removed. The navigation
    ''' is then cancelled, so the browser never shows the file. A later download for the same PAN
    ''' and year writes to the same path.
    ''' </summary>
    Private Sub WebBrowser1_Navigating(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserNavigatingEventArgs) Handles WebBrowser1.Navigating
        If e.Url.ToString.Contains("reqTime") Then
            Dim strUrl = e.Url.ToString
            DeleteUrlCacheEntry(strUrl)
            strUrl = e.Url.ToString
            Dim strFile = Application.StartupPath & "\TaxCredit" & "\" & frmAssesseeIndex.txtPAN.Text & "-" & strAYLeft & ".Zip"

            Call InternetGetFile(strUrl, strFile, False)
            e.Cancel = True
        End If
    End Sub
    ''' <summary>
    ''' Pop-up windows are cancelled, and the control goes to the 26AS welcome page instead, which
    ''' DocumentCompleted then redirects to the view page.
    ''' </summary>
    Private Sub WebBrowser1_NewWindow(ByVal sender As Object, ByVal e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
        e.Cancel = True
        WebBrowser1.Navigate("https://services.tdscpc.gov.in/serv/tapn/welcome26AS.xhtml")

    End Sub


    ''' <summary>
    ''' Requests the logout address with the captured strID before closing this form.
    ''' </summary>
    Private Sub lblClose_Click(ByVal sender As System.Object, ByVal e As System.EventArgs) Handles lblClose.Click
        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html?ID=" + strID)
        Me.Close()
    End Sub
    ''' <summary>
    ''' Only the last assignment is seen: the label is cleared when CurrentProgress equals
    ''' MaximumProgress, and shows the fixed text at any other point.
    ''' </summary>
    Private Sub WebBrowser1_ProgressChanged(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserProgressChangedEventArgs) Handles WebBrowser1.ProgressChanged
        Label1.Text = "Page load Progress " & e.CurrentProgress.ToString & " / " & e.MaximumProgress.ToString
        If e.CurrentProgress = e.MaximumProgress Then
            Label1.Text = ""
        Else
            Label1.Text = "Page DownLoaded"
        End If
    End Sub

End Class
