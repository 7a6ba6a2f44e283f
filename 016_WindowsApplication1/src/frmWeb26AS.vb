''' <summary>
''' Drives an embedded browser through the income-tax e-filing portal to reach the Form 26AS page
''' for the current assessee. The Load handler logs out any earlier session, opens the home page,
''' closes pop-up dialogs and clicks the login button. After that, each page load raises
''' DocumentCompleted, which picks one step by a substring of the current URL, so the login,
''' forced-login, address-update, account-menu and 26AS pages are handled one after another. Closing
''' the form requests a logout carrying the session ID taken from the URL.
''' </summary>
Public Class frmWeb26AS
    Private Sub frmWeb26AS_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        ' Keeps portal script errors from raising dialogs that would stop the automated page flow.
        WebBrowser1.ScriptErrorsSuppressed = True
        lblPath.Text = "Path =" & Application.StartupPath & "\TaxCredit"
        lblTime.Text = Date.Now.ToString("dd MMMM yyyy")
        ' Logs out first so the visit starts without an earlier session. DoEvents keeps messages
        ' flowing, so DocumentCompleted can already run during these waits.
        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html")
        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/home")
        ' Waits for IsBusy to clear and then for ReadyState Complete, so the home page's elements
        ' exist before the searches below.
        While WebBrowser1.IsBusy
            Application.DoEvents()
        End While

        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()

        End While

        ' Clicks every button titled exactly "Close", which dismisses dialogs shown on the home
        ' page.
        Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("button")
        For Each element As HtmlElement In collection
            Dim title As String = element.GetAttribute("title")
            If title.Equals("Close") Then
                element.InvokeMember("Click")
            End If

        Next
        collection = WebBrowser1.Document.GetElementsByTagName("input")
        For Each element As HtmlElement In collection
            Dim name As String = element.GetAttribute("value")
            ' The match is exact, so the two spaces on each side of the caption are required.
            If name.Equals("  Login Here  ") Then
                element.InvokeMember("Click")
            End If

        Next


        ' Shows the address the browser reached after the login click.
        TextBox1.Text = WebBrowser1.Url.ToString

    End Sub
    Private Sub frmWebbrowser2_FormClosing(sender As Object, e As FormClosingEventArgs) Handles MyBase.FormClosing
        Dim ID As String = ""
        ' Split takes the text between the first and second "=". For
        ' "...MyAccountHome.html?ID=ab12" the ID is "ab12". Without "ID=" the logout is sent with
        ' an empty ID.
        If WebBrowser1.Url.ToString.Contains("ID=") Then
            ID = WebBrowser1.Url.ToString.Split("="c)(1)
        End If
        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html?ID=" & ID)
        ' Navigate only starts the logout request, and the control is disposed straight after
        ' without waiting for a reply.
        WebBrowser1.Dispose()
    End Sub


    Private Sub Button1_Click(sender As Object, e As EventArgs)
        Me.Close()
    End Sub

    ''' <summary>
    ''' Acts as a state machine. Each block tests the current URL and either fills a form or clicks
    ''' the control that leads to the next page, whose completion runs this handler again.
    ''' </summary>
    Private Sub WebBrowser1_DocumentCompleted(sender As Object, e As WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        Dim doc As HtmlDocument = WebBrowser1.Document

        ' On an expired session, clicks the link to the login page, so the next completion enters
        ' the login block below.
        If doc.Body.InnerText.Contains("Session has expired") Then
            Dim URL As String = WebBrowser1.Url.ToString
            Dim elemColl As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("A")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("href")
                If name.Contains("/e-Filing/UserLogin/LoginHome.html") Then
                    element.InvokeMember("Click")
                End If

            Next
        End If

        If WebBrowser1.Url.ToString.Contains("UserLogin/LoginHome.html") Or
            WebBrowser1.Url.ToString.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng") Then
            ' Needs at least one row in dtAssessee. The credentials of row 0 are typed into the
            ' fields, and then the fields are hidden from view.
            WebBrowser1.Document.GetElementById("Login_userName").InnerText = dtAssessee.Rows(0)("PAN").ToString
            WebBrowser1.Document.GetElementById("Login_password").InnerText = dtAssessee.Rows(0)("eFilePwd").ToString
            WebBrowser1.Document.GetElementById("Login_userName").Style = "display:none"
            WebBrowser1.Document.GetElementById("Login_password").Style = "display:none"
            WebBrowser1.Document.GetElementById("englishcontent").Style = "display:none"
            ' Hides the anchors whose "for" attribute names the password field.
            Dim elemColl As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("a")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("for")
                If name.Contains("Login_password") Then
                    element.Style = "display:none"
                End If

            Next

            elemColl = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In elemColl
                ' "classname" is how this DOM exposes the class attribute. Each pass scans every
                ' div again and hides only the elements whose class string is exactly the value in
                ' the Case.
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "navrow" 'Menu Bar
                        element.Style = "display:none"
                End Select
            Next
            elemColl = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "logorow" 'Logo
                        element.Style = "display:none"
                End Select
            Next
            elemColl = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "col2" 'Flash News
                        element.Style = "display:none"
                End Select
            Next
            elemColl = WebBrowser1.Document.GetElementsByTagName("table")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "tbl_footer"
                        element.Style = "display:none"
                End Select
            Next
            elemColl = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "pad5 al-c"
                        element.Style = "display:none"
                End Select
            Next
            elemColl = WebBrowser1.Document.GetElementsByTagName("div")
            For Each element As HtmlElement In elemColl
                Dim name As String = element.GetAttribute("classname")
                Select Case name
                    Case "White"
                        element.Style = "display:none"
                End Select
            Next
            ' Sends Ctrl+keypad-plus twice to the active window, which zooms the embedded page in
            ' two steps.
            SendKeys.Send("^{add}")
            SendKeys.Send("^{add}")
        End If

        If WebBrowser1.Url.ToString.Contains("ForcedLoginHome.html") Then
            Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("input")
            For Each element As HtmlElement In collection
                Dim name As String = element.GetAttribute("value")
                ' Clicks the "Forced Login" button whenever the portal shows that page.
                If name.Equals("Forced Login") Then
                    element.InvokeMember("Click")
                End If
            Next
        End If
        If WebBrowser1.Url.ToString.Contains("AuthUpdatePostOfficeDtlsLink.html") Or WebBrowser1.Url.ToString.Contains("AuthUpdateAddressDtlsLink.html") Then
            ' The form is hidden while the address-update page is passed. The "Continue" button is
            ' clicked first and then "Skip", both from this same load.
            Me.Visible = False
            Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("input")
            For Each element As HtmlElement In collection
                Dim name As String = element.GetAttribute("value")
                If name.Equals("Continue") Then
                    element.InvokeMember("Click")
                End If
            Next
            collection = WebBrowser1.Document.GetElementsByTagName("input")
            For Each element As HtmlElement In collection
                Dim name As String = element.GetAttribute("value")
                If name.Equals("Skip") Then
                    element.InvokeMember("Click")
                End If
            Next
        End If

        If WebBrowser1.Url.ToString.Contains("https://portal.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
            Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("A")
            For Each element As HtmlElement In collection
                Dim name As String = element.InnerText
                ' Match on link text: clicking "View Form 26AS (Tax Credit)" moves on to the 26AS
                ' page. The block at 175 does the same after the address update is skipped.
                If name.Contains("View Form 26AS (Tax Credit)") Then
                    element.InvokeMember("Click")
                End If
            Next
        End If
        If WebBrowser1.Url.ToString.Contains("SkipAddressUpdate.html") Then
            Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("A")
            For Each element As HtmlElement In collection
                Dim name As String = element.InnerText
                If name.Contains("View Form 26AS (Tax Credit)") Then
                    element.InvokeMember("Click")
                End If
            Next
        End If
        If WebBrowser1.Url.ToString.Contains("View26AS.html") Then
            Dim collection As HtmlElementCollection = WebBrowser1.Document.GetElementsByTagName("input")
            For Each element As HtmlElement In collection
                Dim name As String = element.GetAttribute("value")
                ' Clicks "Confirm" to leave for the tax-credit site and then hides this form.
                If name.Equals("Confirm") Then
                    element.InvokeMember("Click")
                End If
            Next
            Me.Visible = False
        End If

    End Sub
    ''' <summary>
    ''' Gives the pop-up the ActiveX browser of frmWebbrowser to use as its host, so the new window
    ''' opens in that form, which stays hidden and is set to maximized.
    ''' </summary>
    Private Sub WebBrowser_ActiveX_NewWindow2(ByRef ppDisp As Object, ByRef Cancel As Boolean)
        ppDisp = frmWebbrowser.WebBrowser1.ActiveXInstance
        frmWebbrowser.Visible = False
        frmWebbrowser.WindowState = FormWindowState.Maximized

    End Sub
    Private Sub WebBrowser1_FileDownload(sender As Object, e As EventArgs) Handles WebBrowser1.FileDownload
    End Sub
    Private Sub WebBrowser1_NewWindow(sender As Object, e As System.ComponentModel.CancelEventArgs) Handles WebBrowser1.NewWindow
    End Sub

End Class
