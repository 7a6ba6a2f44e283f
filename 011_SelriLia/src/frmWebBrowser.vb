''' <summary>
''' Opens the income tax e-filing login page with script errors suppressed and fills each loaded
''' page from this form's labels. On the login page it enters user ID, password and date of birth,
''' turning "01-01-0001" into "01/01/0001". On the upload returns page it selects the return type by
''' the index in lblITR and fires its onchange. It then picks the financial year by comparing strAY
''' as text: "2018-19" gives index 1 and "2016-17" gives index 2. Finally it ticks section 44AB when
''' lblAudited is "1".
''' </summary>
Public Class frmWebBrowser

    Private Sub frmWebBrowser_Load(sender As Object, e As EventArgs) Handles MyBase.Load
        WebBrowser1.ScriptErrorsSuppressed = True
        Me.Text = "GalreRen IT Web Utility -" & lblName.Text & " -AY- " & strAY
        WebBrowser1.Navigate("https://incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=efile")
    End Sub

    Private Sub WebBrowser1_DocumentCompleted(ByVal sender As Object, ByVal e As System.Windows.Forms.WebBrowserDocumentCompletedEventArgs) Handles WebBrowser1.DocumentCompleted
        If WebBrowser1.Url.AbsoluteUri = "https://incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=efile" Then
            WebBrowser1.Document.GetElementById("userName").InnerText = lblUseID.Text
            WebBrowser1.Document.GetElementById("password").InnerText = lblPWD.Text
            If lblDOB.Text = "01-01-0001" Then
                WebBrowser1.Document.GetElementById("dob").InnerText = "01/01/0001"
            Else
                WebBrowser1.Document.GetElementById("dob").InnerText = lblDOB.Text
            End If
        End If
        If WebBrowser1.Url.ToString.StartsWith("https://incometaxindiaefiling.gov.in/e-Filing/MyAccount/UploadReturnsHome.html?ID=") Then
            WebBrowser1.Document.All("returnType").SetAttribute("selectedIndex", lblITR.Text)
            WebBrowser1.Document.GetElementById("returnType").RaiseEvent("onchange")

            If strAY >= "2017-18" Then
                WebBrowser1.Document.All("finYear").SetAttribute("selectedIndex", 1)
            Else
                WebBrowser1.Document.All("finYear").SetAttribute("selectedIndex", 2)
            End If
            If lblAudited.Text = "1" Then
                WebBrowser1.Document.GetElementById("section44AB").SetAttribute("checked", "true")
            End If

        End If
    End Sub
End Class
