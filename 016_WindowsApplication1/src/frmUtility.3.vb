' Drives a step-by-step workflow on the tax e-filing portal inside the embedded WebBrowser1, and
' this handler runs once for every finished page load. A set of shared Boolean mode flags, set
' elsewhere before navigation starts, picks which workflow is active. While blnLogin is True the
' handler only fills the login boxes and returns. On later loads it matches the current URL, then
' either follows a link, fills fields from other open forms or from the dtAssessee and dtOption
' tables, or submits a form. Each such step causes another load that re-enters the handler, so a
' workflow moves forward one page per call until its branch clears its flag. After every load, any
' ID query value in the URL is copied to strID for the rest of the form to use.
Imports VB = Microsoft.VisualBasic
Imports ClosedXML.Excel
Imports MySql.Data.MySqlClient
Imports Microsoft.Office.Interop
Imports RestSharp

Imports Security
Imports WindowsApplication1.CrptoHelper
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports WindowsApplication1.AutomationCommon
Imports OpenQA.Selenium.Support.UI
Imports UtilityToolbar
Imports System.Net.Mail
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Imports Syncfusion.DocIORenderer
Imports Syncfusion.DocIORenderer.Options
Imports Syncfusion.Pdf
Imports Syncfusion.OfficeChart
Imports Syncfusion.XlsIORenderer
Imports Syncfusion.XlsIO
Imports System.Data.OleDb
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports Newtonsoft.Json
Imports Newtonsoft.Json.Linq

Partial Public Class frmUtility
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Because Navigate, form submits and simulated clicks all finish by raising this event again,
    ''' the method works like a state machine keyed on the mode flags and the current URL. Within
    ''' each If/ElseIf chain the first true condition wins. A flag that is never cleared keeps its
    ''' branch active on every later load, including pages unrelated to that workflow.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        ' Login filling comes before every other mode. While blnLogin is True, the handler fills
        ' the user name and password boxes and then leaves, so submitting the login page is left
        ' to the user or the page itself. Which mode flag is set decides where the credentials
        ' come from.
        If blnLogin = True Then
            ' For these modes, the credentials are read from the first row of dtAssessee. That
            ' table must hold at least one row with PAN and eFilePwd columns, because Rows(0) on
            ' an empty table throws.
            If bln26ASImport = True Or blnReturnImport = True Or blnAckSelected = True Or blnForm10E = True Then
                WebBrowser1.Document.GetElementById("Login_userName").InnerText = dtAssessee.Rows(0).Item("PAN").ToString
                WebBrowser1.Document.GetElementById("Login_password").InnerText = dtAssessee.Rows(0).Item("eFilePwd").ToString
                blnLogin = False
            ElseIf bln26ASText = True And frmQuickLinks.Visible = False Then
                WebBrowser1.Document.GetElementById("Login_userName").InnerText = dtAssessee.Rows(0).Item("PAN").ToString
                WebBrowser1.Document.GetElementById("Login_password").InnerText = dtAssessee.Rows(0).Item("eFilePwd").ToString
                blnLogin = False
            ElseIf frmQuickLinks.Visible = False And blnDITProfile = True Then
                WebBrowser1.Document.GetElementById("Login_userName").InnerText = dtAssessee.Rows(0).Item("PAN").ToString
                WebBrowser1.Document.GetElementById("Login_password").InnerText = dtAssessee.Rows(0).Item("eFilePwd").ToString
                blnLogin = False
            ElseIf blnAddAssessee = True Then
                WebBrowser1.Document.GetElementById("Login_userName").InnerText = frmAssesseeDetails.txtPAN.Text
                WebBrowser1.Document.GetElementById("Login_password").InnerText = frmAssesseeDetails.txtEFilingPWD.Text
                blnLogin = False
            ElseIf blneRILogin = True Then
                ' blnLogin is cleared before the lookups, so login mode ends even when one or both
                ' option rows are missing. In that case the matching box keeps whatever the page
                ' already shows.
                blnLogin = False
                ' Each key is looked up twice with Select, once to test that it exists and once to
                ' read it. If KeyName appears on more than one row, the first match, index 0,
                ' supplies the value.
                If dtOption.Rows.Count > 0 AndAlso dtOption.Select("KeyName ='ERICode'").Length > 0 Then
                    WebBrowser1.Document.GetElementById("Login_userName").InnerText = dtOption.Select("KeyName ='ERICode'")(0).Item("KeyValue").ToString
                End If
                If dtOption.Rows.Count > 0 AndAlso dtOption.Select("KeyName ='ERIPWD'").Length > 0 Then
                    WebBrowser1.Document.GetElementById("Login_password").InnerText = dtOption.Select("KeyName ='ERIPWD'")(0).Item("KeyValue").ToString
                End If
            Else
                ' Fallback for any other combination of flags: the user name and password are
                ' taken from the frmQuickLinks text boxes.
                WebBrowser1.Document.GetElementById("Login_userName").InnerText = frmQuickLinks.txtPAN.Text
                WebBrowser1.Document.GetElementById("Login_password").InnerText = frmQuickLinks.txtEFillingPassword.Text
                blnLogin = False
            End If
            ' Leaving here stops the mode branches below from also acting on the login page during
            ' the same load.
            Exit Sub
        End If
        ' The empty first branch means that while blnPAN or blnRegPan is set, the jurisdiction and
        ' logout checks are skipped. Both flags are handled in the second chain instead.
        If blnPAN = True Or blnRegPan = True Then
        ElseIf blnName = True And WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourJurisdictionLink.html" Then
            WebBrowser1.Document.GetElementById("KnowYourJurisdiction_panOfDeductee").InnerText = frmAssesseeDetails.txtPAN.Text
        ElseIf WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html" Then
            blnLogin = True
        End If
        ' This second chain is separate from the one above, so on a single load one branch from
        ' each chain can run. Most branches here also require blnLogin to be False. Setting
        ' blnLogin on the logout page therefore blocks them for that load.
        If blnPAN = True Then
            ' The PAN comes from frmQuickLinks when its box is not empty, and from
            ' frmAssesseeIndex otherwise. Clearing blnPAN makes this a one-time fill.
            If frmQuickLinks.txtPAN.Text <> "" Then
                WebBrowser1.Document.GetElementById("KnowYourJurisdiction_panOfDeductee").InnerText = frmQuickLinks.txtPAN.Text
            Else
                WebBrowser1.Document.GetElementById("KnowYourJurisdiction_panOfDeductee").InnerText = frmAssesseeIndex.txtPAN.Text
            End If
            blnPAN = False
        ElseIf blnLogin = False And blnDITProfile = True And WebBrowser1.Url.ToString = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html" Then
            ' The flag is cleared before FillProfile runs, so a page load caused inside
            ' FillProfile cannot start the profile fill a second time.
            blnDITProfile = False
            FillProfile()
        ElseIf blnLoginDash = True Or (blnMyAccount = True And blnLogin = False) Then
            ' This is the navigation pattern most branches share. On the account home page, every
            ' link is scanned and the first whose href starts with the target prefix is opened.
            ' Exit For stops the loop so only one navigation is queued. The next load, on the
            ' target page, comes back into the same branch because the flag is still set.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    ' The expected href contains the PAN from frmQuickLinks wrapped in single
                    ' quotes. If the PAN in the link differs in any character, case or spacing, no
                    ' link matches and the page is left as it is. Neither blnLoginDash nor
                    ' blnMyAccount is cleared here.
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewEfiledDtls.html?panNo='" & frmQuickLinks.txtPAN.Text & "'&ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
        ElseIf blnApproveAudit = True And blnLogin = False Then
            ' Same link-scan step, this time leading to the approval-of-forms page.
            ' blnApproveAudit stays set, so the branch runs again on the page it opens, where no
            ' home-page link is searched.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ApprovalOfFormsLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
        ElseIf blnRefundstatus = True And blnLogin = False Then
            ' Same link-scan step for the refund status page. blnRefundstatus is not cleared here,
            ' so it stays active on later loads.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/RefundStatusLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
        ElseIf blnUploadRectification = True And blnLogin = False Then
            ' Unlike the other branches, this one looks for its link on the returns list page
            ' (ViewReturns) instead of the home page.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturns.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/Rectification.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            ' This runs on every load while the flag is set, including the load on which Navigate
            ' was only just queued, so it expects the current page to contain this dropdown.
            ' GetAYIndex turns the assessment year text in frmQuickLinks.cboAY into the value used
            ' as selectedIndex.
            WebBrowser1.Document.All.Item("RectificationRequest_assessmentYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
        ElseIf blnQuestion = True And blnLogin = False Then
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/UpdateSecretQuestionLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            ' Both answer boxes are filled before either question dropdown is set. This happens on
            ' every load while blnQuestion stays set.
            WebBrowser1.Document.GetElementById("secretAnswerPri").InnerText = frmQuickLinks.txtAns1.Text
            WebBrowser1.Document.GetElementById("secretAnswerSec").InnerText = frmQuickLinks.txtAns2.Text
            ' Each known question text is mapped to a selectedIndex from 1 to 15 on
            ' primaryQuestionSec. For example, "What is your pet name?" sets index 9. Matching is
            ' exact, including case and punctuation, so any other text, an empty box included,
            ' leaves the dropdown as it is.
            Select Case frmQuickLinks.cboq1.Text
                Case "In what city or town was your first job?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "1")
                Case "In what city does your nearest sibling live?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "2")
                Case "What is your oldest sibling's birthday month and year?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "3")
                Case "What is your oldest sibling's (brother or sister) first name?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "4")
                Case "What school did you attend for sixth grade/class?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "5")
                Case "What is your first school name?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "6")
                Case "What is your mothers maiden name?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "7")
                Case "What is the first name of your oldest child?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "8")
                Case "What is your pet name?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "9")
                Case "Which is your favorite sports person?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "10")
                Case "Last 4 digits of your mother's mobile number?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "11")
                Case "Last 4 digits of your father's mobile number?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "12")
                Case "What is your favorite time pass?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "13")
                Case "What is the name of your favorite childhood friend?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "14")
                Case "What is the name of your favorite teacher?"
                    WebBrowser1.Document.All.Item("primaryQuestionSec").SetAttribute("selectedIndex", "15")
            End Select
            ' The same fifteen-entry mapping is applied to secretQuestionSec, again keyed on
            ' frmQuickLinks.cboq1. As a result, both dropdowns receive the same index for the same
            ' text.
            Select Case frmQuickLinks.cboq1.Text
                Case "In what city or town was your first job?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "1")
                Case "In what city does your nearest sibling live?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "2")
                Case "What is your oldest sibling's birthday month and year?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "3")
                Case "What is your oldest sibling's (brother or sister) first name?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "4")
                Case "What school did you attend for sixth grade/class?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "5")
                Case "What is your first school name?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "6")
                Case "What is your mothers maiden name?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "7")
                Case "What is the first name of your oldest child?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "8")
                Case "What is your pet name?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "9")
                Case "Which is your favorite sports person?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "10")
                Case "Last 4 digits of your mother's mobile number?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "11")
                Case "Last 4 digits of your father's mobile number?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "12")
                Case "What is your favorite time pass?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "13")
                Case "What is the name of your favorite childhood friend?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "14")
                Case "What is the name of your favorite teacher?"
                    WebBrowser1.Document.All.Item("secretQuestionSec").SetAttribute("selectedIndex", "15")
            End Select
        ElseIf blnITRParticulars = True And blnLogin = False Then
            ' The ITR-particulars flag is cleared only inside this home-page check. Loads of other
            ' pages keep the flag until the home page has been seen once and its link followed.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ChangeFormParticularLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
                blnITRParticulars = False
            End If
        ElseIf bln26ASText = True And blnLogin = False Then
            ' The 26AS text workflow deals with three pages. The home page and the skip-address
            ' page both lead on to the View26AS link, and the contact-details update page is
            ' passed by clicking its UpdateContactDtls_2 control.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID=") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") = True Then
                ' RaiseEvent fires the element's onclick script handler, which stands in for the
                ' user pressing that control to get past the contact-details page.
                WebBrowser1.Document.GetElementById("UpdateContactDtls_2").RaiseEvent("onclick")
            End If
            ' This is a separate If rather than part of the ElseIf chain, so it also runs on the
            ' load that lands on View26AS. SendKeys sends Enter to whatever has keyboard focus.
            ' The Focus call aims it at submitTypeHandle, which only works while this window is
            ' the active one.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID") Then
                WebBrowser1.Document.GetElementById("submitType").Focus()
                SendKeys.Send("{Enter}")
            End If
        ElseIf bln26ASImport = True And blnLogin = False Then
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") = True Then
                WebBrowser1.Document.GetElementById("UpdateContactDtls_2").RaiseEvent("onclick")
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/SkipAddressUpdate.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID") Then
                WebBrowser1.Document.GetElementById("submitType").Focus()
                SendKeys.Send("{Enter}")
            End If
        ElseIf bln26ASPDF = True And blnLogin = False Then
            ' The PDF path handles only the home page and the View26AS page. It has no step for
            ' the contact-details or skip-address pages.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/View26AS.html?ID") Then
                WebBrowser1.Document.GetElementById("submitType").Focus()
                SendKeys.Send("{Enter}")
            End If
        ElseIf blnForm10E = True Then
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/OnlineForms/OnlineFormsLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/OnlineForms/OnlineFormsHomeLink.html?ID") = True Then
                ' The form type is chosen by its position, 12, in the dropdown. onchange is then
                ' raised so the page's script reacts as it would to a user's choice. After that
                ' the year is set through GetAYIndex(strAY) and the form is submitted, which leads
                ' to the OnlineFormsHome page handled next.
                WebBrowser1.Document.All.Item("formType").SetAttribute("selectedIndex", 12)
                WebBrowser1.Document.GetElementById("formType").RaiseEvent("onchange")
                WebBrowser1.Document.All.Item("finYear").SetAttribute("selectedIndex", GetAYIndex(strAY))
                WebBrowser1.Document.Forms("OnlineFormsHome").InvokeMember("submit")

            ElseIf WebBrowser1.Url.ToString() = "https://portal.incometaxindiaefiling.gov.in/e-Filing/OnlineForms/OnlineFormsHome.html" Then
                ' Residential status is mapped by position: Resident to 1, Non-Resident to 2 and
                ' R-NOR to 3. Any other text leaves the dropdown unchanged.
                If frmForm10E.cboResStatus.Text = "Resident" Then
                    WebBrowser1.Document.All.Item("form.form10e.form10E.residentialStatus").SetAttribute("selectedIndex", 1)
                ElseIf frmForm10E.cboResStatus.Text = "Non-Resident" Then
                    WebBrowser1.Document.All.Item("form.form10e.form10E.residentialStatus").SetAttribute("selectedIndex", 2)
                ElseIf frmForm10E.cboResStatus.Text = "R-NOR" Then
                    WebBrowser1.Document.All.Item("form.form10e.form10E.residentialStatus").SetAttribute("selectedIndex", 3)
                End If
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.flatNo").InnerText = frmForm10E.txtFlat.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.buildingName").InnerText = frmForm10E.txtPeremises.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.streetName").InnerText = frmForm10E.txtRoad.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.locality").InnerText = frmForm10E.txtArea.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.city").InnerText = frmForm10E.txtTown.Text
                GetState()
                ' The address fields are filled from the frmForm10E text boxes in page order, with
                ' GetState called between the city and the pin code. The registration branches
                ' below follow the same order.
                WebBrowser1.Document.GetElementById("form.form10e.form10E.formAddressDtl.pinCode").InnerText = frmForm10E.txtPin.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.pan").InnerText = frmForm10E.txtPAN.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.incSubRule2").InnerText = frmForm10E.txtSalArrears.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.incSubRule3").InnerText = frmForm10E.txtSalGratuity.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.incSubRule4").InnerText = frmForm10E.txtSalTermination.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.incSubRule5").InnerText = frmForm10E.txtSalPension.Text
                ' The annexure chooser gets the value "I", and onchange is raised so the page's
                ' script responds to that choice. This happens before the annexure fields below
                ' are written.
                WebBrowser1.Document.GetElementById("SubmitF10E_form_form10e_form10E_annexure_0__chosenAnnexure").SetAttribute("Value", "I")
                WebBrowser1.Document.GetElementById("SubmitF10E_form_form10e_form10E_annexure_0__chosenAnnexure").RaiseEvent("onchange")
                WebBrowser1.Document.GetElementById("form.form10e.form10E.assesseeName").InnerText = frmForm10E.txtVerificationName.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.verPlace").InnerText = frmForm10E.txtPlace.Text
                WebBrowser1.Document.GetElementById("form.form10e.form10E.verDate").InnerText = frmForm10E.mskDate.Text
                ' The annexure figures come from column 1 of rows 0 to 7 of sprAnnexureI_Sheet1:
                ' row 0 goes into annex1IncExcldSal and so on, through row 7 into annex1Relief89.
                ' Changing the sheet layout means changing these row numbers.
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1IncExcldSal").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(0, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1SalRecvd").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(1, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1TotInc").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(2, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1TaxInc1").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(3, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1TaxInc2").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(4, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1TaxSal").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(5, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1TaxTabA").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(6, 1).Value
                WebBrowser1.Document.GetElementById("form.form10e.form10E.annexure1.annex1Relief89").InnerText = frmForm10E.sprAnnexureI_Sheet1.Cells(7, 1).Value
                ' The flag is cleared once the fields are filled. No submit is invoked here, so
                ' sending the form is left to the page or the user.
                blnForm10E = False
            End If
        ElseIf blnForgetPassword = True Then
            WebBrowser1.Document.GetElementById("accountNumber").InnerText = frmQuickLinks.txtPAN.Text
            blnForgetPassword = False
        ElseIf blnReceiptStatus = True Then
            WebBrowser1.Document.GetElementById("ITR-V-Status_itrvStatusDetails_pan").InnerText = frmQuickLinks.txtPAN.Text
            WebBrowser1.Document.All.Item("ITR-V-Status_itrvStatusDetails_assessmentYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
            blnReceiptStatus = False
        ElseIf blnRectification = True And blnLogin = False Then
            ' Rectification status does everything in one call: it follows the home-page link if
            ' present, sets the year, presses Enter on UpdateContactDtls_0 and clears the flag.
            ' The year and Enter steps act on whatever page is loaded at that moment.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/RectificationStatusLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            WebBrowser1.Document.All.Item("assessmentYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
            WebBrowser1.Document.GetElementById("UpdateContactDtls_0").Focus()
            SendKeys.Send("{Enter}")
            blnRectification = False
        ElseIf blnDemand = True And blnLogin = False Then
            ' The outstanding-demand branch works like rectification: it follows the link, presses
            ' Enter on UpdateContactDtls_0 in the same call and then clears blnDemand.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/arrDemandConf.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            WebBrowser1.Document.GetElementById("UpdateContactDtls_0").Focus()
            SendKeys.Send("{Enter}")
            blnDemand = False
        ElseIf blnCashTransation = True And blnLogin = False Then
            blnCashTransation = False
        ElseIf blnTaxCredit = True And blnLogin = False Then
            ' The tax-credit mismatch branch follows its link and sets TaxMismatchDtls_asYear from
            ' cboAY on each load. blnTaxCredit is not cleared here.
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/TaxMismatchLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            End If
            WebBrowser1.Document.GetElementById("TaxMismatchDtls_asYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
        ElseIf blnReturnImport = True And blnLogin = False Then
            ' TextBox1 shows the address of each page loaded during the return import, which lets
            ' the user see progress.
            TextBox1.Text = WebBrowser1.Url.ToString
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        Exit For
                    End If
                Next
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID") = True Then
                lblClose.Visible = True
                ' intY is a counter that lasts across page loads. On each load of the returns list
                ' page, the form is submitted with category 1 and assmtYear at position intY, and
                ' then intY is increased. For example, starting from 8, the pages for 8 and 9 are
                ' requested, and on the next list load intY equals 10, so the collected details
                ' are saved and the window is closed.
                If intY <> 10 Then
                    WebBrowser1.Document.GetElementById("category").SetAttribute("selectedIndex", "1")
                    WebBrowser1.Document.GetElementById("assmtYear").SetAttribute("selectedIndex", intY)
                    WebBrowser1.Document.Forms("ViewReturnsFormsPage").InvokeMember("submit")
                    intY += 1
                Else
                    ' SaveReturnDetails is called on a new clsReturnFileDetails instance.
                    ' lblClose_Click is then called directly, passing on this event's sender and
                    ' arguments.
                    Dim clsRFD As New clsReturnFileDetails
                    clsRFD.SaveReturnDetails()
                    ShowMessage("Data Loaded successfully.")
                    lblClose_Click(sender, e)
                End If
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyReturnsITR.html?ID=") = True Then
                ' On a single-return page the links are scanned without Exit For, so every href
                ' that matches the list-page prefix calls Navigate. The last call made is the one
                ' that takes effect.
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                    ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID") = True Then
                        WebBrowser1.Document.GetElementById("category").SetAttribute("selectedIndex", "1")
                        WebBrowser1.Document.GetElementById("assmtYear").SetAttribute("selectedIndex", intY)
                        WebBrowser1.Document.Forms("ViewReturnsFormsPage").InvokeMember("submit")
                        intY += 1
                    End If
                Next
            End If

        ElseIf (blnAckAll = True Or blnAckSelected = True) And blnLogin = False Then
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID")) Then
                        Exit For
                    End If
                Next

            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturnsFormsLink.html?ID") = True Then
                ' On the returns list page, category 1 and the year position for strAY are chosen,
                ' and Enter is pressed on UpdateContactDtls_0 to submit. lblClose is shown so the
                ' user can stop the run.
                lblClose.Visible = True
                WebBrowser1.Document.GetElementById("category").SetAttribute("selectedIndex", "1")
                WebBrowser1.Document.GetElementById("assmtYear").SetAttribute("selectedIndex", GetAYIndex(strAY))
                WebBrowser1.Document.GetElementById("UpdateContactDtls_0").Focus()
                SendKeys.Send("{Enter}")
            ElseIf WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewMyReturnsITR.html?ID=") = True Then
                ' Once the single-return page appears, DownLoadAckFile fetches the acknowledgement
                ' and the window is closed straight away.
                DownLoadAckFile()
                lblClose_Click(sender, e)
            End If
        ElseIf blnRegPan = True Then
            ' Mid is 1-based, so this reads the fourth character of the UID. UCase makes the test
            ' case-insensitive: a fourth character of h or H picks the second branch. A UID
            ' shorter than four characters gives an empty string and matches no branch. Every
            ' branch takes two loads: first it fills the ID and names and submits a validation
            ' form, then on the page that follows it fills the password, questions, contact and
            ' address, and clears blnRegPan.
            If UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "P" Then
                If WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationControl.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("userProfile.userPersonalDetails.surName").InnerText = frmQuickLinks.txtSname.Text
                    WebBrowser1.Document.GetElementById("userProfile.userPersonalDetails.middleName").InnerText = frmQuickLinks.txtMname.Text
                    WebBrowser1.Document.GetElementById("userProfile.userPersonalDetails.firstName").InnerText = frmQuickLinks.txtFname.Text
                    WebBrowser1.Document.GetElementById("userProfile.userPersonalDetails.dateOfBirth").InnerText = frmQuickLinks.txtDOB1.Text

                    ' InvokeMember("submit") submits the named form directly. The validation page
                    ' it loads comes back into this branch because blnRegPan is still True.
                    WebBrowser1.Document.Forms("RegistrationInvidualValidation").InvokeMember("submit")
                ElseIf WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationInvidualValidation.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.password").InnerText = Trim(frmQuickLinks.txtPassword.Text)
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.confirmPassword").InnerText = frmQuickLinks.txtPassword.Text
                    GetPrimaryQA()
                    GetSecondaryQA()
                    ' Contact and address values come from the first row of dtAssessee, so that
                    ' table must be loaded before registration reaches this page.
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.mobileNumber").InnerText = dtAssessee.Rows(0).Item("PAMobileNo").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.stdCode").InnerText = dtAssessee.Rows(0).Item("PASTDCode").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.phoneNumber").InnerText = dtAssessee.Rows(0).Item("PAPhone").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.emailId").InnerText = dtAssessee.Rows(0).Item("eFileMail").ToString
                    ' The fax STD code is filled from the same PASTDCode column as the phone STD
                    ' code.
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.faxStdCode").InnerText = dtAssessee.Rows(0).Item("PASTDCode").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.faxNumber").InnerText = dtAssessee.Rows(0).Item("PAFax").ToString

                    WebBrowser1.Document.GetElementById("userAddressDtls.userAddress.doorNumber").InnerText = dtAssessee.Rows(0).Item("PAFlat").ToString
                    WebBrowser1.Document.GetElementById("userAddressDtls.userAddress.streetName").InnerText = dtAssessee.Rows(0).Item("PARoad").ToString
                    WebBrowser1.Document.GetElementById("userAddressDtls.userAddress.locality").InnerText = dtAssessee.Rows(0).Item("PAArea").ToString
                    WebBrowser1.Document.GetElementById("userAddressDtls.userAddress.city").InnerText = dtAssessee.Rows(0).Item("PATown").ToString
                    WebBrowser1.Document.GetElementById("userAddressDtls.userAddress.pinCode").InnerText = dtAssessee.Rows(0).Item("PAPin").ToString

                    GetState()
                    Dim element1 As HtmlElement = WebBrowser1.Document.All.Item("userAddressDtls.userAddress.country")
                    ' The country is chosen by setting the option's value, not its position, so
                    ' this keeps working if the order of options in the list changes.
                    element1.SetAttribute("value", 91)
                    ' Assigning True to InnerText stores the text "True". Raising onclick
                    ' afterwards runs the checkbox's script handler just as a real click would.
                    WebBrowser1.Document.GetElementById("add_check").InnerText = True
                    WebBrowser1.Document.GetElementById("add_check").RaiseEvent("onclick")
                    blnRegPan = False
                End If
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "H" Then
                If WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationControl.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("userProfile.orgName").InnerText = frmQuickLinks.txtSname.Text
                    WebBrowser1.Document.GetElementById("userProfile.dateOfIncorporation").InnerText = frmQuickLinks.txtDOB1.Text
                    WebBrowser1.Document.Forms("RegistrationHufValidation").InvokeMember("submit")
                ElseIf WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationHufValidation.html" Then
                    WebBrowser1.Document.GetElementById("userMiscDetails.password").InnerText = Trim(frmQuickLinks.txtPassword.Text)
                    ' onchange is raised right after the password is set, so any script the page
                    ' attaches to that field runs before the confirmation field is filled.
                    WebBrowser1.Document.GetElementById("userMiscDetails.password").RaiseEvent("onchange")
                    WebBrowser1.Document.GetElementById("regAdditionalDetails.confirmPassword").InnerText = frmQuickLinks.txtPassword.Text
                    GetPrimaryQA()
                    WebBrowser1.Document.GetElementById("userMiscDetails.secretAnswerPri").InnerText = frmQuickLinks.txtAns1.Text
                    GetSecondaryQA()
                    WebBrowser1.Document.GetElementById("userMiscDetails.secretAnswerSec").InnerText = frmQuickLinks.txtAns2.Text
                    WebBrowser1.Document.GetElementById("userNameDetails.surName").InnerText = frmAssesseeDetails.txtFatherName.Text
                    WebBrowser1.Document.GetElementById("corporateUserOthDetails.contactPersPAN").InnerText = frmAssesseeDetails.txtPAN.Text
                    WebBrowser1.Document.GetElementById("corporateUserOthDetails.contactPersDOB").InnerText = frmAssesseeDetails.txtDOB.Text
                    WebBrowser1.Document.GetElementById("userContactDetails.mobileNumber").InnerText = frmAssesseeDetails.txtPhone.Text
                    WebBrowser1.Document.GetElementById("userContactDetails.emailId").InnerText = frmAssesseeDetails.txteMail.Text

                    WebBrowser1.Document.GetElementById("userAddressDetails.doorNumber").InnerText = dtAssessee.Rows(0).Item("PAFlat").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.streetName").InnerText = dtAssessee.Rows(0).Item("PARoad").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.locality").InnerText = dtAssessee.Rows(0).Item("PAArea").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.city").InnerText = dtAssessee.Rows(0).Item("PATown").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.pinCode").InnerText = dtAssessee.Rows(0).Item("PAPin").ToString
                    GetState()
                    ' Both lines write to the same element, so the second assignment replaces the
                    ' first and leaves the text "True".
                    WebBrowser1.Document.GetElementById("optionDscChoice2").InnerText = "2"
                    WebBrowser1.Document.GetElementById("optionDscChoice2").InnerText = True
                    blnRegPan = False
                End If
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "F" Or UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "T" Or UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "C" Then
                If WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationControl.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("RegistrationCorporateValidation_userProfile_userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("userProfile.orgName").InnerText = frmQuickLinks.txtSname.Text
                    WebBrowser1.Document.GetElementById("userProfile.dateOfIncorporation").InnerText = frmQuickLinks.txtDOB1.Text
                    WebBrowser1.Document.Forms("RegistrationCorporateValidation").InvokeMember("submit")
                ElseIf WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationCorporateValidation.html" Then
                    WebBrowser1.Document.GetElementById("userMiscDetails.password").InnerText = Trim(frmQuickLinks.txtPassword.Text)
                    WebBrowser1.Document.GetElementById("userMiscDetails.password").RaiseEvent("onchange")
                    WebBrowser1.Document.GetElementById("regAdditionalDetails.confirmPassword").InnerText = frmQuickLinks.txtPassword.Text
                    GetPrimaryQA()
                    WebBrowser1.Document.GetElementById("userMiscDetails.secretAnswerPri").InnerText = frmQuickLinks.txtAns1.Text
                    GetSecondaryQA()
                    WebBrowser1.Document.GetElementById("userMiscDetails.secretAnswerSec").InnerText = frmQuickLinks.txtAns2.Text
                    WebBrowser1.Document.GetElementById("corporateUserOthDetails.contactPersPAN").InnerText = frmAssesseeDetails.txtPAN.Text
                    WebBrowser1.Document.GetElementById("userNameDetails.surName").InnerText = frmAssesseeDetails.txtFatherName.Text
                    WebBrowser1.Document.GetElementById("corporateUserOthDetails.contactPersDOB").InnerText = frmAssesseeDetails.txtDOB.Text
                    WebBrowser1.Document.GetElementById("userContactDetails.mobileNumber").InnerText = frmAssesseeDetails.txtPhone.Text
                    WebBrowser1.Document.GetElementById("userContactDetails.emailId").InnerText = frmAssesseeDetails.txteMail.Text

                    WebBrowser1.Document.GetElementById("userAddressDetails.doorNumber").InnerText = dtAssessee.Rows(0).Item("PAFlat").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.streetName").InnerText = dtAssessee.Rows(0).Item("PARoad").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.locality").InnerText = dtAssessee.Rows(0).Item("PAArea").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.city").InnerText = dtAssessee.Rows(0).Item("PATown").ToString
                    WebBrowser1.Document.GetElementById("userAddressDetails.pinCode").InnerText = dtAssessee.Rows(0).Item("PAPin").ToString
                    GetState()

                    WebBrowser1.Document.GetElementById("optionDscChoice2").InnerText = "2"
                    WebBrowser1.Document.GetElementById("optionDscChoice2").InnerText = True
                    blnRegPan = False
                End If
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "A" Then
                If WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationControl.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("RegistrationCorporateValidation_userProfile_userId").InnerText = frmQuickLinks.txtUID.Text
                    WebBrowser1.Document.GetElementById("userProfile.orgName").InnerText = frmQuickLinks.txtSname.Text
                    WebBrowser1.Document.GetElementById("userProfile.dateOfIncorporation").InnerText = frmQuickLinks.txtDOB1.Text
                    WebBrowser1.Document.Forms("RegistrationCorporateValidation").InvokeMember("submit")
                ElseIf WebBrowser1.Url.AbsoluteUri = "https://portal.incometaxindiaefiling.gov.in/e-Filing/Registration/RegistrationCorporateValidation.html" Then
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.password").InnerText = Trim(frmQuickLinks.txtPassword.Text)
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.password").RaiseEvent("onchange")
                    WebBrowser1.Document.GetElementById("userProfile.regAdditionalDetails.confirmPassword").InnerText = frmQuickLinks.txtPassword.Text
                    GetPrimaryQA()
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.secretAnswerPri").InnerText = frmQuickLinks.txtAns1.Text
                    GetSecondaryQA()
                    WebBrowser1.Document.GetElementById("userProfile.userMiscDetails.secretAnswerSec").InnerText = frmQuickLinks.txtAns2.Text
                    WebBrowser1.Document.GetElementById("userProfile.corporateUserOthDetails.contactPersPAN").InnerText = frmAssesseeDetails.txtPAN.Text
                    WebBrowser1.Document.GetElementById("userProfile.userNameDetails.surName").InnerText = frmAssesseeDetails.txtFatherName.Text
                    WebBrowser1.Document.GetElementById("userProfile.corporateUserOthDetails.contactPersDOB").InnerText = frmAssesseeDetails.txtDOB.Text
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.mobileNumber").InnerText = frmAssesseeDetails.txtPhone.Text
                    WebBrowser1.Document.GetElementById("userProfile.userContactDetails.emailId").InnerText = frmAssesseeDetails.txteMail.Text

                    WebBrowser1.Document.GetElementById("userProfile.userAddressDetails.doorNumber").InnerText = dtAssessee.Rows(0).Item("PAFlat").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userAddressDetails.streetName").InnerText = dtAssessee.Rows(0).Item("PARoad").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userAddressDetails.locality").InnerText = dtAssessee.Rows(0).Item("PAArea").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userAddressDetails.city").InnerText = dtAssessee.Rows(0).Item("PATown").ToString
                    WebBrowser1.Document.GetElementById("userProfile.userAddressDetails.pinCode").InnerText = dtAssessee.Rows(0).Item("PAPin").ToString
                    GetState()
                    WebBrowser1.Document.GetElementById("userProfile.optionDscChoice2").InnerText = "2"
                    WebBrowser1.Document.GetElementById("userProfile.optionDscChoice2").InnerText = True
                    blnRegPan = False
                End If
            End If
        ElseIf blnAadhar = True Then
            ' The source of the Aadhaar data depends on whether frmQuickLinks is visible.
            ' blnAadhar is not cleared here, so these fills repeat on every later load while it is
            ' set.
            If frmQuickLinks.Visible = True Then
                WebBrowser1.Document.GetElementById("LinkAadhaarPrelogin_aadhaarPanLinking_pan").InnerText = frmQuickLinks.txtPAN.Text
                WebBrowser1.Document.GetElementById("aadhaarNo").InnerText = frmQuickLinks.txtAadharNo.Text
                ' Calling Blur on the Aadhaar box lets any blur handler on the page run after the
                ' number is typed in.
                WebBrowser1.Document.GetElementById("aadhaarNo").InvokeMember("Blur")
                WebBrowser1.Document.GetElementById("LinkAadhaarPrelogin_aadhaarPanLinking_nameAsOnAadhaarCard").InnerText = frmQuickLinks.gpb1.Text
            Else
                WebBrowser1.Document.GetElementById("LinkAadhaarPrelogin_aadhaarPanLinking_pan").InnerText = frmAssesseeIndex.txtPAN.Text
                WebBrowser1.Document.GetElementById("aadhaarNo").InnerText = frmAssesseeIndex.txtAadharNo.Text
                ' Each name part is trimmed before joining, and the outer Trim removes spaces at
                ' both ends. An empty middle name still leaves two spaces in the middle: a first
                ' name of "A", no middle name and a last name of "B" give "A  B".
                WebBrowser1.Document.GetElementById("LinkAadhaarPrelogin_aadhaarPanLinking_nameAsOnAadhaarCard").InnerText = Trim(Trim(frmAssesseeIndex.txtFirstName.Text) & " " & Trim(frmAssesseeIndex.txtMiddleName.Text) & " " & Trim(frmAssesseeIndex.txtLastName.Text))
            End If
        ElseIf blnAddAssessee = True And blnLogin = False Then
            ' The flag is cleared before the wait loop below. That loop lets this same event fire
            ' again while it waits, and clearing first stops those nested calls from re-entering
            ' this branch.
            blnAddAssessee = False
            If WebBrowser1.Url.ToString.StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/ViewReturns.html?ID=") = True Then
                For Each element In WebBrowser1.Document.Links
                    If (element.GetAttribute("href").StartsWith("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/myProfile.html?ID=")) Then
                        WebBrowser1.Navigate(element.GetAttribute("href"))
                        ' The loop pumps messages with DoEvents until the profile page reports
                        ' Complete, so UpdateAssessee can read that page within the same call.
                        Do While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                            Application.DoEvents()
                        Loop
                        UpdateAssessee()
                        Exit For
                    End If
                Next
            End If
        ElseIf blnName = True Then
            ' Contains is used here instead of an exact match, so the results page matches even
            ' when a query string follows the address.
            If WebBrowser1.Url.ToString.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourJurisdiction.html") = True Then
                blnName = False
                Dim intCount As Integer = 1
                Dim Str As String = ""
                ' The results table is looked for among the first three tables by searching for
                ' its heading text. If neither of the first two has the heading, the third is used
                ' without checking. A page with fewer tables than the index reached makes this
                ' step fail.
                Dim webRes As HtmlElement = WebBrowser1.Document.GetElementsByTagName("Table")(0)
                If webRes.InnerText.Contains("Jurisdiction Details for") = False Then
                    webRes = WebBrowser1.Document.GetElementsByTagName("Table")(1)
                    If webRes.InnerText.Contains("Jurisdiction Details for") = False Then
                        webRes = WebBrowser1.Document.GetElementsByTagName("Table")(2)
                    End If
                End If

                ' For each row that is not empty, the label at the start of the row chooses the
                ' target box. The label is then removed and the rest trimmed: a row reading
                ' "Surname X" puts "X" into txtLastName. Surname is tested first, so a row that
                ' starts with it is never compared with the later labels.
                For Each element As HtmlElement In webRes.GetElementsByTagName("tr")
                    If element.InnerText <> vbNullString Then
                        If element.InnerText.ToString.StartsWith("Surname") Then
                            frmAssesseeDetails.txtLastName.Text = Trim(element.InnerText.Replace("Surname", ""))
                        ElseIf element.InnerText.ToString.StartsWith("Middle Name").ToString Then
                            frmAssesseeDetails.txtMiddleName.Text = Trim(element.InnerText.Replace("Middle Name", ""))
                        ElseIf element.InnerText.ToString.StartsWith("First Name").ToString Then
                            frmAssesseeDetails.txtFirstName.Text = Trim(element.InnerText.Replace("First Name", ""))
                        ElseIf element.InnerText.ToString.StartsWith("Jurisdiction").ToString Then
                            frmAssesseeDetails.cboWard.Text = Trim(element.InnerText.Replace("Jurisdiction", ""))
                        End If
                    End If
                Next
                ' The form closes itself once the jurisdiction details have been copied into
                ' frmAssesseeDetails.
                Close()
            End If
        End If
        ' This runs after every branch on every load, so strID follows the page that has just
        ' loaded. Split("=")(1) keeps the text between the first "=" and the next one, or the end
        ' of the URL. For example, "...Home.html?ID=abc" gives "abc", while "...?ID=abc&x=1" gives
        ' "abc&x".
        If WebBrowser1.Url.ToString.Contains("ID=") Then
            strID = WebBrowser1.Url.ToString.Split("=")(1)
        End If
    End Sub
End Class
