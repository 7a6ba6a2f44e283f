' Drives an embedded WebBrowser through tax-portal and refund-status pages, picking the page from
' a chain of Boolean flags when the form loads. Before any navigation, WebVerion writes the
' browser emulation value for this executable into the current user's registry. Many flag branches
' hand off to New_Login_Form, which logs out, loads the portal home page and clicks its login
' button. The refund branch fills and submits a web form from either the quick-links form or the
' refund register grid, and in loop mode calls btnUpdate_Click once per qualifying grid row.
Imports Microsoft.Win32
Imports System.Threading
Partial Public Class frmUtility
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Only the first true flag in the ElseIf chain picks the page, so a flag placed earlier in the
    ''' chain wins over a later one when both are set. Most login branches set blnLogin to True
    ''' before navigating.
    ''' </summary>
    Private Sub frmUtility_Load(ByVal sender As Object, ByVal e As System.EventArgs) Handles MyBase.Load
        WebBrowser1.ScriptErrorsSuppressed = True
        blnLogin = False
        ' Runs before the first Navigate call, so the registry emulation value is already in place
        ' when pages load.
        Call WebVerion()
        ' A logout page is loaded first only when none of these seven flags is set. Login branches
        ' call New_Login_Form, which also logs out, so those paths log out twice.
        If blnPAN = False And blnAadhar = False And blnRegPan = False And blnName = False And blnForgetPassword = False And blnCheckRefund = False And blnReceiptStatus = False Then
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html")
            ' Pumps the message queue until the page reports Complete, which keeps the form
            ' responsive while it blocks.
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
        End If
        If blnPAN Then
            WebBrowser1.ScriptErrorsSuppressed = True
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourPanLinkGS.html")
        ElseIf blnName Then
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourJurisdictionLink.html")
        ElseIf blnAddAssessee Then
            blnLogin = True
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?nextPage=myReturn")
            Call New_Login_Form()
        ElseIf blnForgetPassword Then
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/ResetPassword/UserIDCapturePage.html")
        ElseIf blnReceiptStatus Then
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/ITRVStatusLink.html")
        ElseIf bln26ASText = True Or bln26ASPDF = True Or bln26ASImport = True Or blnDITProfile = True Then
            blnLogin = True
            ' Closes frmWebbrowser only if its window handle already exists, which avoids creating
            ' a handle just to close it.
            If frmWebbrowser.IsHandleCreated Then frmWebbrowser.Close()
            Call New_Login_Form()
        ElseIf blnForm10E = True Or blnCashTransation = True Then
            blnLogin = True
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        ElseIf blnAadhar Then
            blnLogin = False
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        ElseIf blnReturnImport Then
            blnLogin = True
            lblClose.Visible = False
            Call New_Login_Form()
        ElseIf blnRefundstatus Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnLoginDash Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnUploadRectification Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnPanName Then
            blnLogin = False
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourPanLink.html")
        ElseIf blnTan Then
            WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Services/KnowYourTanLink.html")
        ElseIf blnCheckRefund Then
            If blnCheckRefundLoop Then
                ' Loop mode walks every non-empty row of the register sheet, and each qualifying
                ' row gets its own page load and submit.
                For intRow As Integer = 0 To frmReportRefundRegister.sprTaxRefundRegister_Sheet1.NonEmptyRowCount - 1
                    ' A row qualifies only if column 10 is blank and column 2 text is exactly 10
                    ' characters long. For example, a 10-character value with an empty column 10
                    ' is processed, while a 9-character value is skipped.
                    If Trim(frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intRow, 10).Text) = "" And Len(frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intRow, 2).Text) = 10 Then
                        ' Records the current row in intY before the update handler runs for that
                        ' row.
                        intY = CShort(intRow)
                        WebBrowser1.Navigate("https://tin.tin.nsdl.com/oltas/refundstatuslogin.html")
                        TextBox1.Visible = False
                        ' Waits first for IsBusy to clear and then for ReadyState Complete, so the
                        ' form elements exist before they are filled.
                        While WebBrowser1.IsBusy
                            Application.DoEvents()
                        End While

                        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                            Application.DoEvents()
                        End While
                        ' When frmQuickLinks is visible, the PAN and assessment year come from its
                        ' text boxes. Otherwise they come from the register grid.
                        If frmQuickLinks.Visible Then
                            WebBrowser1.Document.GetElementById("pannum").InnerText = frmQuickLinks.txtPAN.Text
                            ' GetAYIndex converts the combo box text into the option index that is
                            ' set on the assessmentYear select element.
                            WebBrowser1.Document.All("assessmentYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
                            ' Clearing the flag does not stop the surrounding For loop, because
                            ' the branch has already been chosen.
                            blnCheckRefund = False
                            WebBrowser1.Document.Forms("taxRefundForm").InvokeMember("submit")
                        Else
                            Dim strPan As String = frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(intRow, 2).Text
                            WebBrowser1.Document.Forms("taxRefundForm").DomElement("pannum").value = strPan
                            WebBrowser1.Document.Forms("taxRefundForm").DomElement("assessmentYear").SelectedIndex = GetAYIndex(frmReportRefundRegister.cboAY.Text)
                            blnCheckRefund = False

                            ' The loop exits only when the browser URL exactly equals the result
                            ' servlet address, so processing of the row waits until the result
                            ' page is showing.
                            While WebBrowser1.Url.AbsoluteUri <> "https://tin.tin.nsdl.com/oltas/servlet/TaxRefundStatusmobile"
                                Application.DoEvents()
                            End While
                            Application.DoEvents()
                            ' A short extra pause after the URL changes, before btnUpdate_Click
                            ' reads from the page.
                            Thread.Sleep(500)
                            ' Reuses the Load event's sender and e to run the update handler for
                            ' the current row.
                            btnUpdate_Click(sender, e)
                            Application.DoEvents()
                        End If
                    End If
                Next
            Else
                WebBrowser1.Navigate("https://tin.tin.nsdl.com/oltas/refundstatuslogin.html")
                TextBox1.Visible = False
                While WebBrowser1.IsBusy
                    Application.DoEvents()
                End While

                While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                    Application.DoEvents()
                End While
                If frmQuickLinks.Visible Then
                    WebBrowser1.Document.GetElementById("pannum").InnerText = frmQuickLinks.txtPAN.Text
                    WebBrowser1.Document.All("assessmentYear").SetAttribute("selectedIndex", GetAYIndex(frmQuickLinks.cboAY.Text))
                    blnCheckRefund = False
                    WebBrowser1.Document.Forms("taxRefundForm").InvokeMember("submit")
                Else
                    ' In single mode the PAN comes from the grid's active row, column 2, instead
                    ' of a scanned row.
                    Dim strPan As String = frmReportRefundRegister.sprTaxRefundRegister_Sheet1.Cells(frmReportRefundRegister.sprTaxRefundRegister_Sheet1.ActiveRowIndex, 2).Text
                    WebBrowser1.Document.Forms("taxRefundForm").DomElement("pannum").value = strPan
                    WebBrowser1.Document.Forms("taxRefundForm").DomElement("assessmentYear").SelectedIndex = GetAYIndex(frmReportRefundRegister.cboAY.Text)
                    Dim strAY As String = GetAYIndex(frmReportRefundRegister.cboAY.Text)
                    blnCheckRefund = False
                End If
            End If
        ElseIf blnRegPan Then
            Dim ele As HtmlElement
            Dim eleCollection As HtmlElementCollection
            Dim strUID As String
            ' Waits for Complete before reading any inputs, because the radio buttons are found by
            ' scanning the loaded document.
            WebBrowser1.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Registration/RegistrationHome.html?lang=eng")
            While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
                Application.DoEvents()
            End While
            strUID = Nothing
            ' The fourth character of the quick-links text, upper-cased, selects a code. The code
            ' is stored as a string such as "11" and compared with each radio input's value. If no
            ' letter matches, strUID stays Nothing and no radio is checked.
            If UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "P" Then
                strUID = 11
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "H" Then
                strUID = 12
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "C" Then
                strUID = 31
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "B" Then
                strUID = 32
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "F" Then
                strUID = 34
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "L" Then
                strUID = 33
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "T" Then
                strUID = 35
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "A" Then
                strUID = 36
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "J" Then
                strUID = 37
            ElseIf UCase(Mid(frmQuickLinks.txtUID.Text, 4, 1)) = "G" Then
                strUID = 51
            End If
            eleCollection = WebBrowser1.Document.GetElementsByTagName("input")
            For Each ele In eleCollection
                ' Checks every input named userType whose value equals the code, then submits the
                ' RegistrationControl form.
                If ele.GetAttribute("name") = "userType" And ele.GetAttribute("value") = strUID Then
                    ele.SetAttribute("checked", "true")
                End If
            Next
            WebBrowser1.Document.Forms("RegistrationControl").InvokeMember("submit")

        ElseIf blnQuestion Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnApproveAudit Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnMyAccount Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnRectification Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnITRParticulars Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnDemand Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnTaxCredit Then
            blnLogin = True
            Call New_Login_Form()
        ElseIf blnAckAll Or blnAckSelected Then
            blnLogin = True
            lblClose.Visible = False
            Call New_Login_Form()
        ElseIf blneRILogin Then
            blnLogin = True
            Call New_Login_Form()
        End If
        ' Runs after every branch, whichever flag was chosen.
        BriteRexMain.MouseLeaveEvent(btnPANDOB)
    End Sub
    ''' <summary>
    ''' Logs out, loads the portal home page, dismisses elements titled Close, then clicks the login
    ''' input. The resulting URL is shown in TextBox1.
    ''' </summary>
    Private Sub New_Login_Form()
        Dim eleCollection As HtmlElementCollection
        Dim ele As HtmlElement

        ' Any failing step, such as a missing document or element, is skipped and the next step
        ' still runs.
        On Error Resume Next
        WebBrowser1.Navigate("https://portal.incometaxindiaefiling.gov.in/e-Filing/Logout.html")
        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        ' Waits on IsBusy and then on ReadyState, so the element scans below see the finished home
        ' page.
        WebBrowser1.Navigate("https://www.incometaxindiaefiling.gov.in/home")
        While WebBrowser1.IsBusy
            Application.DoEvents()
        End While

        While WebBrowser1.ReadyState <> WebBrowserReadyState.Complete
            Application.DoEvents()
        End While
        eleCollection = WebBrowser1.Document.GetElementsByTagName("button")
        For Each ele In eleCollection
            ' Clicks every button whose title attribute is exactly "Close", not only the first
            ' one.
            If ele.GetAttribute("title").Equals("Close") Then
                ele.InvokeMember("Click")
            End If
        Next
        eleCollection = WebBrowser1.Document.GetElementsByTagName("input")
        For Each ele In eleCollection
            ' The match is exact, including two spaces on each side, so a change in the page's
            ' button text means no click happens.
            If ele.GetAttribute("value").Equals("  Login Here  ") Then
                ele.InvokeMember("Click")
            End If
        Next
        TextBox1.Text = WebBrowser1.Url.ToString()
    End Sub
    ''' <summary>
    ''' Reads the installed Internet Explorer major version from HKLM and maps it to an emulation
    ''' value. That value is written under the current user's FEATURE_BROWSER_EMULATION key, for
    ''' both the .exe and .vshost.exe names of this product.
    ''' </summary>
    Private Sub WebVerion()
        Dim strFeature As String
        Dim featureControl As String
        Dim valueName As String
        Dim intVersion As Integer
        Dim vn As String = ""
        ' svcUpdateVersion is read first. The Version value is used only when svcUpdateVersion is
        ' absent.
        Dim mk As Object = Registry.LocalMachine.OpenSubKey(
               "Software\Microsoft\Internet Explorer").GetValue(
               "svcUpdateVersion")
        If mk Is Nothing Then
            mk = Registry.LocalMachine.OpenSubKey(
                "Software\Microsoft\Internet Explorer").GetValue(
                "Version")
        End If
        If Not mk Is Nothing Then
            ' Takes the text before the first dot. For example, "11.0.9600" gives "11", and
            ' "9.0.8112" gives "9". A string with no dot makes IndexOf return -1, and Substring
            ' then throws.
            vn = mk.ToString.Substring(0, mk.ToString.IndexOf("."c))
            ' Major 7 maps to 7000, 8 to 8888, 9 to 9999 and 10 to 10001.
            Select Case vn
                Case "7"
                    intVersion = 7000
                Case "8"
                    intVersion = 8888
                Case "9"
                    intVersion = 9999
                Case "10"
                    intVersion = 10001
                Case Else
                    ' Any major of 11 or more maps to 11001. A lower value not listed above, such
                    ' as "6", throws, and so does non-numeric text, because CInt fails on it.
                    If CInt(vn) >= 11 Then
                        intVersion = 11001
                    Else
                        Throw New Exception("IE Version not supported")
                    End If
            End Select
        Else
            ' Reached when neither registry value exists.
            Throw New Exception("you got something going very wrong into your registry")
        End If
        strFeature = "HKEY_CURRENT_USER\"
        featureControl = _
            "Software\Microsoft\Internet Explorer\Main\" & _
            "FeatureControl\FEATURE_BROWSER_EMULATION"
        valueName = Application.ProductName
        ' If the FeatureControl subkey does not exist, OpenSubKey returns Nothing and the GetValue
        ' call throws before anything is written.
        Dim rk As String = CStr(Registry.CurrentUser.OpenSubKey(featureControl).GetValue(
              valueName & ".exe"))
        ' Writes only when the value is missing or differs. For example, a stored 9999 on a
        ' machine reporting major 11 is replaced with 11001.
        If rk Is Nothing OrElse CInt(rk) <> intVersion Then
            Registry.SetValue(strFeature & featureControl,
                valueName & ".exe", intVersion)
            ' The .vshost.exe entry gets the same value, so runs under the Visual Studio hosting
            ' process use the same emulation.
            Registry.SetValue(strFeature & featureControl,
                valueName & ".vshost.exe", intVersion)
        End If
    End Sub
End Class
