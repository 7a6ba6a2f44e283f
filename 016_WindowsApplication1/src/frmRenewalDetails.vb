''' <summary>
''' Handles two link clicks on the renewal form. The renewal link picks its route from the https
''' ProgId read through GetKeyValue, and the other link opens a purchase enquiry page.
''' </summary>
Public Class frmRenewalDetails
    Private Sub lnlDownloadUpdates_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lnlDownloadUpdates.LinkClicked
        ' Any error in this handler, such as a failed lookup or launch, is skipped silently, so a
        ' click may do nothing.
        On Error Resume Next

        ' A ProgId of exactly IE.HTTPS sends the request through QuickLinkUtility with Chrome; any
        ' other value starts the URL directly.
        If GetKeyValue("SOFTWARE\Microsoft\Windows\Shell\Associations\UrlAssociations\https\UserChoice", "ProgId") = "IE.HTTPS" Then
            Dim c As New QuickLinkUtility
            c.QuicklinsWithoughtLogin("CRMLogin", "Chrome", "")

        Else
            ' The license user id and password go into the login query as they are, and Returnurl
            ' leads on to the renewal request page.
            Dim URL As String = "https://crm.vendor.example/CRM/Account/Login?username=" & LicenseUserId & "&UserPassword=" & LicensePWD & "&Returnurl=https://products.vendor.example/user/renewalrequest"

            System.Diagnostics.Process.Start(URL)
        End If
    End Sub

    Private Sub lblBankAcc_LinkClicked(ByVal sender As System.Object, ByVal e As System.Windows.Forms.LinkLabelLinkClickedEventArgs) Handles lblBankAcc.LinkClicked
        Dim strHiring As String = "https://www.vendor.example/Product/PurchaseEnquiry.aspx"
        ' Unlike the renewal handler, there is no error trapping here, so a failed launch raises
        ' an exception.
        System.Diagnostics.Process.Start(strHiring)
    End Sub


End Class
