' Drives a Selenium-based browser wrapper to sign in to the income-tax e-filing portal with the
' PAN and password from the first row of dtAssessee. It then follows the portal's link to the
' tax-credit statement site and asks for the statement as text for the year in strAY. Each step
' waits either with fixed sleeps or by polling the driver's URL and page body while pumping
' Windows messages. It stops early when the page shows a known error text or the URL goes empty.
' The other two methods use the same wrapper to fill a payment form with a PAN and read back a
' value, and to prefill an Aadhaar linking form.
Imports OpenQA.Selenium
Imports System.Threading
Public Class clsWebBrowser
    Public Sub Get26ASFile(ByVal strType As String)
        On Error GoTo L2

        ' Only "FireFox" in the DefaultWebBrowser setting is honoured; any other value, or no such
        ' row, falls back to Chrome.
        Dim strBrowser As String = "Chrome"

        If dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'").Length > 0 Then
            strBrowser = dsApplicationSetting.Tables(0).Select("KeyName ='DefaultWebBrowser'")(0)("KeyValue").ToString
            If strBrowser <> "FireFox" Then strBrowser = "Chrome"
        End If
        dblDriverCount = dblDriverCount + 1
        strLogin = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        ' The second argument is the Download folder under the application's startup path.
        Dim objDriver As New DriverforAutomation(strBrowser, Application.StartupPath & "\Download\")
        objDriver.Navigate(strLogin)

        ' DoEvents keeps the form responsive, and the short sleep gives the login page time to
        ' render before the PAN is typed.
        System.Windows.Forms.Application.DoEvents()
        Thread.Sleep(400)

        objDriver.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0)("PAN").ToString())
        objDriver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        ' InStr returns zero, which VB treats as False, until "password" appears in the URL. The
        ' loop also ends the sub on the page texts for an unknown PAN, an Aadhaar-OTP-only login,
        ' or a locked or deactivated account, and when the driver is closed or the URL is empty.
        Do Until InStr(objDriver.Url, "password")
            If objDriver.DriverClose Then Exit Sub

            If objDriver.GetContent("body").ToString.Contains("PAN does not exist") Then Exit Sub
            If objDriver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then Exit Sub
            If objDriver.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then Exit Sub
            If objDriver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then Exit Sub

            If objDriver.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' The confirmation checkbox is ticked before the password is typed and submitted with
        ' Enter, and the sleeps pace the page's scripts.
        objDriver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        Thread.Sleep(500)
        objDriver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0)("eFilePwd").ToString())
        Thread.Sleep(1500)
        objDriver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)

        ' Waits for the dashboard, clicking through the active-session popup and the welcome
        ' screen whenever they appear; an "Invalid Password" text ends the sub.
        Do Until InStr(objDriver.Url, "dashboard")
            If objDriver.GetContent("body").ToString.Contains("session is currently active") Then objDriver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            If InStr(objDriver.Url, "welcomeScreen") Then objDriver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            If objDriver.GetContent("body").ToString.Contains("Invalid Password") Then Exit Sub

            If objDriver.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
        Loop

        ' Even after the dashboard URL is reached, the body may still show "Loading", so this
        ' waits until that text is gone.
        Do Until Not objDriver.GetContent("body").ToString.Contains("Loading")
            If objDriver.Url = "" Then Exit Sub
            System.Windows.Forms.Application.DoEvents()
            If objDriver.DriverClose Then Exit Sub
        Loop

        Thread.Sleep(100)
        ' Scrolls to the top so the menu bar item can be reached before it is clicked.
        objDriver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        objDriver.PerformLinkByCssSelector("#navBar-\ 1")
        Thread.Sleep(1000)

        objDriver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        Thread.Sleep(1500)
        objDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        Thread.Sleep(500)


        If dtAssessee.Rows(0)("status").ToString() = "Private Company" Then
            objDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        ElseIf dtAssessee.Rows(0)("status").ToString() = "Public Company" Then
            objDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        ElseIf dtAssessee.Rows(0)("status").ToString() = "Foreign Company" Then
            objDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        Else

            objDriver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[4]/span/button/span")
        End If
        Thread.Sleep(400)
        objDriver.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/div[1]/div/div/div[3]/button[2]")
        Thread.Sleep(1000)
        ' The statement site opens in a new tab, so the driver switches to the second tab (index
        ' 1).
        objDriver.SwitchToTab(1)
        System.Windows.Forms.Application.DoEvents()
        Thread.Sleep(300)

        ' The third-party view page needs one confirm click and jumps straight to L0. Otherwise
        ' the loop waits for the welcome page, whose options are then clicked before the view page
        ' is opened.
        Do Until InStr(objDriver.Url(), "welcome26AS.xhtml")
            If objDriver.Url = "" Then Exit Sub

            If InStr(objDriver.Url, "view26ASThrdPrty.xhtml") Then
                objDriver.ClickByXpath("/html/body/div[1]/div[9]/form/input[1]")
                GoTo L0
            End If
            System.Windows.Forms.Application.DoEvents()
        Loop

        Thread.Sleep(1000)
        objDriver.PerformRadioClickById("Details")
        objDriver.PerformRadioClickById("btn")
        objDriver.PerformLinkByCssSelector("[href*='view26AS.xhtml']")
        objDriver.Navigate("https://services.tdscpc.gov.in/serv/tapn/view26AS.xhtml")

' Both routes meet here: choose the year from strAY, set the view type to Text, then press the
' view button.
L0:     System.Threading.Thread.Sleep(1000)
        objDriver.PerformsendKeysById("AssessmentYearDropDown", strAY)
        objDriver.PerformsendKeysById("viewType", "Text")
        System.Threading.Thread.Sleep(1000)
        objDriver.PerformButtonClickByXpath("/html/body/div[1]/div[4]/form/div[2]/div[2]/div[2]/input[1]")


        objDriver.DisposeForDriver()

L1:
        Exit Sub
L2:
        ' Runtime errors 5 (invalid procedure call) and 91 (object variable not set) exit
        ' silently. Any other error is logged and reported, then Resume L1 leaves the handler.
        If Err.Number = 5 Or Err.Number = 91 Then
            Exit Sub
        Else
            ClsError.LogError("frmTDSDetails - Get26AS()")
            ClsError.ReportErrors()
        End If

        Resume L1
    End Sub

    ''' <summary>
    ''' Fills the challan form with the given PAN and fixed address, contact and state values, then
    ''' waits for the submit page. It returns the bold text in the first table cell there. If the
    ''' URL goes empty first, it exits before the result is set, so the caller gets Nothing.
    ''' </summary>
    Public Function GetNameFromPAN(ByVal strNPAN As String) As String
        Dim objDriver As New DriverforAutomation("Chrome")

        objDriver.Navigate("https://onlineservices.tin.egov-nsdl.com/etaxnew/tdsnontds.jsp")
        objDriver.PerformScript("javascript:sendRequest(280)")

        objDriver.PerformXPath("//input[@value=0021]")
        objDriver.PerformXPathSendKey("//div/input[@name='PAN']", strNPAN)
        objDriver.PerformDropdownselectByIndexByName("AssessYear_1", 2)
        objDriver.PerformXPathSendKey("//div/input[@name='Add_Line1']", "Add1")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_Line2']", "Add2")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_Line3']", "Add3")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_Line4']", "Add4")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_Line5']", "Add5")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_PIN']", "440013")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_EMAIL']", "abc@mail.example")
        objDriver.PerformXPathSendKey("//div/input[@name='Add_MOBILE']", 9999999999)
        objDriver.PerformDropdownselectByIndexByName("Add_State_1", 22)
        objDriver.PerformXPath("//input[@value='300']")

        objDriver.PerformDropdownselectByIndexByName("NetBankName_c", 2)

        Do Until objDriver.Url = "https://onlineservices.tin.egov-nsdl.com/etaxnew/SubmitTdsn"
            If objDriver.Url = "" Then Exit Function
            System.Windows.Forms.Application.DoEvents()
        Loop

        GetNameFromPAN = ""

        If objDriver.Url = "https://onlineservices.tin.egov-nsdl.com/etaxnew/SubmitTdsn" Then
            GetNameFromPAN = objDriver.getInnerText("//TABLE/TBODY/TR/TD/B")
        End If
        objDriver.DisposeForDriver()
        objDriver.QuitForDriver()

        Return GetNameFromPAN
    End Function

    ''' <summary>
    ''' Opens the Aadhaar linking page and fills in the PAN, Aadhaar number and name from the first
    ''' assessee row; nothing is submitted.
    ''' </summary>
    Public Sub AadharLink()
        Dim objDriver As New DriverforAutomation("Chrome")

        objDriver.Navigate("https://www1.incometaxindiaefiling.gov.in/e-FilingGS/Services/LinkAadhaarHome.html?lang=eng")

        objDriver.PerformsendKeysById("LinkAadhaarPrelogin_aadhaarPanLinking_pan", dtAssessee.Rows(0)("PAN").ToString)
        objDriver.PerformsendKeysById("aadhaarNo", dtAssessee.Rows(0)("AadharNo").ToString)
        objDriver.PerformsendKeysById("LinkAadhaarPrelogin_aadhaarPanLinking_nameAsOnAadhaarCard", dtAssessee.Rows(0)("AssesseeName").ToString)

    End Sub

End Class
