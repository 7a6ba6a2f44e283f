' Drives a web browser through the DriverforAutomation object to work tax web portals for the
' assessee in the first dtAssessee row. Get26ASFile signs in to the e-filing portal with the
' stored PAN and password and moves through its menus to the linked tax-credit site. There it asks
' for the Form 26AS text file for strAY, passing the Download folder under the startup path to the
' driver. GetNameFromPAN fills a payment form with a PAN and fixed placeholder details, then reads
' the name on the page that follows. AadharLink pre-fills the PAN-Aadhaar linking form. Waits are
' loops that pump Windows messages with Application.DoEvents and return once the browser URL is
' empty.
Imports System.Data.SqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports Newtonsoft.Json

Public Class clsWebBrowser

    ''' <summary>
    ''' strType is never read. Any runtime error jumps to Line1, where error numbers 5 and 91 return
    ''' quietly and any other error is logged and reported before leaving through Line3.
    ''' </summary>
    Sub Get26ASFile(ByVal strType As String)
        On Error GoTo Line1
        Dim strBrowser As String = "Chrome"

        ' Only the value FireFox is kept; any other setting, or none at all, gives Chrome.
        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString()
            If strBrowser <> "FireFox" Then
                strBrowser = "Chrome"
            End If
        End If

        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"
        Dim driverAutomation As New DriverforAutomation(strBrowser, Application.StartupPath & "\Download\")

        driverAutomation.Navigate(strLogin)
        Application.DoEvents()

        ' The short sleeps here and below give the page scripts time to render before the next
        ' element lookup.
        System.Threading.Thread.Sleep(400)
        driverAutomation.WaitForElementById("panAdhaarUserId", 30)

        System.Threading.Thread.Sleep(100)
        driverAutomation.ClickById("panAdhaarUserId")
        driverAutomation.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString())
        driverAutomation.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        ' Waits for the password step. Each page message that means the login cannot go on ends
        ' the call, and these exits return before DisposeForDriver is reached.
        While Not driverAutomation.Url().Contains("password")
            While Not driverAutomation.Url().Contains("password")
                If driverAutomation.DriverClose Then Exit Sub
                If driverAutomation.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
                If driverAutomation.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
                If driverAutomation.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
                If driverAutomation.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub

                If driverAutomation.Url = "" Then Exit Sub
                Application.DoEvents()
            End While
        End While

        driverAutomation.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        driverAutomation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(500)

        driverAutomation.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString())
        System.Threading.Thread.Sleep(1500)
        ' The password is submitted by selecting the field and sending Enter, not by clicking a
        ' button.
        driverAutomation.SelectAndSendEnterkey("loginPasswordField")

        System.Threading.Thread.Sleep(500)
        ' Until the dashboard URL appears, an active-session popup is closed with its second
        ' button and a welcome screen is passed by clicking its first button. An "Invalid
        ' Password" message ends the call.
        While Not driverAutomation.Url().Contains("dashboard")
            If driverAutomation.GetContent("body").ToString.Contains("session is currently active") Then driverAutomation.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            If driverAutomation.Url.Contains("welcomeScreen") Then driverAutomation.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")


            If driverAutomation.GetContent("body").ToString.Contains("Invalid Password") Then Exit Sub
            If driverAutomation.Url = "" Then Exit Sub
            Application.DoEvents()
        End While
        ' Polls until the body no longer shows Loading, then scrolls to the top before the e-File
        ' menu click.
        While driverAutomation.GetContent("body").ToString.Contains("Loading")
            If driverAutomation.Url = "" Then Exit Sub
            Application.DoEvents()
            If driverAutomation.DriverClose Then Exit Sub
        End While

        System.Threading.Thread.Sleep(100)
        driverAutomation.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        driverAutomation.ClickByXpath("//*[@id='e-File']/span[2]")

        System.Threading.Thread.Sleep(1000)
        driverAutomation.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button")

        System.Threading.Thread.Sleep(1500)
        driverAutomation.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")

        System.Threading.Thread.Sleep(500)

        ' Every status branch clicks the same XPath, so the company status does not change the
        ' path taken.
        If dtAssessee.Rows(0).Item("status").ToString = "Private Company" Then
            driverAutomation.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        ElseIf dtAssessee.Rows(0).Item("status").ToString = "Public Company" Then
            driverAutomation.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        ElseIf dtAssessee.Rows(0).Item("status").ToString = "Foreign Company" Then
            driverAutomation.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        Else
            driverAutomation.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        End If

        System.Threading.Thread.Sleep(400)
        driverAutomation.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[1]/div/div/div[3]/button[2]")

        System.Threading.Thread.Sleep(1000)
        ' The tax-credit site opens in a second tab, at index 1, and every later step acts on that
        ' tab.
        driverAutomation.SwitchToTab(1)

        Application.DoEvents()
        System.Threading.Thread.Sleep(300)
        ' If the site lands on the third-party view page instead, its form button is pressed and
        ' the jump to Line2 skips the welcome and link steps.
        While Not driverAutomation.Url().Contains("welcome26AS.xhtml")
            If driverAutomation.Url = "" Then Exit Sub
            If driverAutomation.Url.Contains("view26ASThrdPrty.xhtml") Then
                driverAutomation.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                GoTo Line2
            End If

            Application.DoEvents()
        End While

        System.Threading.Thread.Sleep(1000)
        driverAutomation.PerformRadioClickById("Details")
        driverAutomation.PerformRadioClickById("btn")

        ' After the link click, the view page is also loaded directly, so the form below is
        ' present on either path.
        driverAutomation.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        driverAutomation.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")
Line2:

        System.Threading.Thread.Sleep(1000)
        ' The year dropdown and the view type receive typed keys, so strAY must match the visible
        ' text of one of the year options.
        driverAutomation.PerformsendKeysById("AssessmentYearDropDown", strAY)
        driverAutomation.PerformsendKeysById("viewType", "Text")
        System.Threading.Thread.Sleep(1000)
        driverAutomation.PerformButtonClickByXpath("/html/body/div[1]/div[4]/form/div[2]/div[2]/div[2]/input[1]")

        driverAutomation.DisposeForDriver()
Line3:
        Exit Sub
Line1:

        ' Resume Line3 clears the error state and leaves through the single Exit Sub.
        If Err.Number = "5" Or Err.Number = "91" Then Exit Sub
        Dim strProcName As String
        strProcName = "frmTDSDetails - Get26AS()"
        LogError(strProcName)
        ReportErrors()
        Resume Line3
    End Sub

    ''' <summary>
    ''' Returns the bold text from the first table cell on the submit page, or an empty string if
    ''' that page is not the final URL. If the URL becomes empty during the wait, it returns
    ''' Nothing, because strName is not set yet.
    ''' </summary>
    Function GetNameFromPAN(strNPAN As String) As String

        Dim strName As String
        Dim driverAutomation As New DriverforAutomation("Chrome")

        driverAutomation.Navigate("https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp")
        ' Runs the page's own script to open the form. Only the PAN comes from the caller; the
        ' address, contact and selection values are fixed.
        driverAutomation.PerformScript("javascript:sendRequest(280)")
        driverAutomation.PerformXPath("//input[@value=0021]")
        driverAutomation.PerformXPathSendKey("//div/input[@name='PAN']", strNPAN)

        driverAutomation.PerformDropdownselectByIndexByName("AssessYear_1", 2)

        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_Line1']", "Add1")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_Line2']", "Add2")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_Line3']", "Add3")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_Line4']", "Add4")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_Line5']", "Add5")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_PIN']", "440013")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_EMAIL']", "abc@gmail.com")
        driverAutomation.PerformXPathSendKey("//div/input[@name='Add_MOBILE']", 9999999999)

        driverAutomation.PerformDropdownselectByIndexByName("Add_State_1", 22)
        driverAutomation.PerformXPath("//input[@value='300']")
        driverAutomation.PerformDropdownselectByIndexByName("NetBankName_c", 2)
        ' No submit is issued here; the loop just waits until the browser reaches the submit URL.
        While driverAutomation.Url <> "https://onlineservices.tin.egov-nsdl.com/etaxnew/SubmitTdsn"
            If driverAutomation.Url = "" Then Exit Function
            Application.DoEvents()
        End While
        strName = ""

        If driverAutomation.Url = "https://onlineservices.tin.egov-nsdl.com/etaxnew/SubmitTdsn" Then
            strName = driverAutomation.getInnerText("//TABLE/TBODY/TR/TD/B")
        End If
        driverAutomation.DisposeForDriver()
        driverAutomation.QuitForDriver()
        Return strName
    End Function

    ''' <summary>
    ''' Types the PAN, Aadhaar number and assessee name from the first dtAssessee row into the
    ''' linking form. Nothing is submitted, and the driver is not disposed.
    ''' </summary>
    Public Sub AadharLink()
        Dim objDriver As New DriverforAutomation("Chrome")
        objDriver.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/LinkAadhaarHome.html?lang=eng")
        objDriver.PerformsendKeysById("LinkAadhaarPrelogin_aadhaarPanLinking_pan", dtAssessee.Rows(0).Item("PAN").ToString())

        objDriver.PerformsendKeysById("aadhaarNo", dtAssessee.Rows(0).Item("AadharNo").ToString())
        objDriver.PerformsendKeysById("LinkAadhaarPrelogin_aadhaarPanLinking_nameAsOnAadhaarCard", dtAssessee.Rows(0).Item("AssesseeName").ToString())

    End Sub


End Class
