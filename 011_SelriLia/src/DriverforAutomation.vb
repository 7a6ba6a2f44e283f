' Drives one Chrome browser through Selenium to fill and submit web forms. The constructor starts
' the browser, and every other method then acts on that single driver: it finds an element by id,
' name, CSS selector, class or XPath, then types, clicks, submits or picks a dropdown option.
' LoginByChrome combines these steps to sign in to the e-filing site, wait for the account page,
' and open the upload-return form. Many methods use On Error Resume Next, so a missing element
' makes them return silently instead of raising an exception.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Support.UI
Public Class DriverforAutomation
    ''' <summary>
    ''' Field initializers run before the constructor body, so the service and options already exist
    ''' when New configures them.
    ''' </summary>
    Private CromeService1 As ChromeDriverService = ChromeDriverService.CreateDefaultService
    Private chromeOptions As ChromeOptions = New ChromeOptions()
    Private Cromedriver1 As ChromeDriver = Nothing
    Public Sub New()
        CromeService1.HideCommandPromptWindow = True
        chromeOptions.AddExcludedArgument("ignore-certifcate-errors")
        chromeOptions.AddArguments(New String() {"chrome.switches", "--disable-extensions"})
        ' Creating the driver here launches the browser at once, so each instance of this class
        ' owns one running browser.
        Cromedriver1 = New ChromeDriver(CromeService1, chromeOptions)
    End Sub
   
    ''' <summary>
    ''' FindElement throws when nothing matches, and there is no error handler here, so a missing id
    ''' reaches the caller.
    ''' </summary>
    Public Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        ele.SendKeys(ElementValue)
        Return 0
       
    End Function
    ''' <summary>
    ''' Returns True only when the first element matching the selector has visible text. If no
    ''' element matches, FindElement throws rather than returning False.
    ''' </summary>
    Public Function CheckForControl(ByVal ElementName As String) As Boolean
        Dim ele = Cromedriver1.FindElement(By.CssSelector(ElementName))
        If ele.Text <> "" Then
            Return True
        Else
            Return False
        End If
    End Function
    Public Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        ele.SendKeys(ElementValue)
        Return 0
    End Function
    ''' <summary>
    ''' SelectByIndex counts options from zero. In an Integer function, Return Nothing becomes 0, so
    ''' callers get the same 0 as from the sendKeys methods.
    ''' </summary>
    Public Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByIndex(ElementValue)
        Return Nothing
    End Function
    Public Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByIndex(ElementValue)
        Return Nothing
    End Function
    Public Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByValue(ElementValue)
        Return Nothing
    End Function
    Public Function PerformDropdownselectByValueByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByValue(ElementValue)
        Return Nothing
    End Function
    Public Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByText(ElementValue)
        Return Nothing
    End Function
    Public Function PerformDropdownselectByTextByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        Dim dropDown = New SelectElement(ele)
        dropDown.SelectByText(ElementValue)
        Return Nothing
    End Function
    Public Function PerformradioClickById(ByVal ElementName As String) As Integer
        ' With errors resumed, a missing id leaves ele as Nothing, the Click call fails silently
        ' too, and the function still returns 0.
        On Error Resume Next
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        ele.Click()
        Return 0
    End Function
    Public Function PerformradioClickByName(ByVal ElementName As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        ele.Click()
        Return 0
    End Function
    Public Function PerformButtonClickById(ByVal ElementName As String) As Integer
        Dim ele = Cromedriver1.FindElement(By.Id(ElementName))
        ' Submit sends the form that contains the element, so this works for any field inside the
        ' form, not only the button.
        ele.Submit()
        Return 0
    End Function
    Public Function PerformButtonClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ele = Cromedriver1.FindElement(By.Name(ElementName))
        ele.Submit()
        Return 0
    End Function
    Public Function Navigate(ByVal Url As String) As Integer
        Cromedriver1.Navigate().GoToUrl(Url)
        Return 0
    End Function
    ''' <summary>
    ''' Returns the current page address, or "" after an empty session id has made it kill every
    ''' chromedriver process. LoginByChrome polls this value.
    ''' </summary>
    Public Function Url() As String

        On Error Resume Next
        If Cromedriver1.SessionId.ToString = ""
            Dim strsid = Cromedriver1.SessionId.ToString
            DisposeForDriver
            Url = ""
        Else
            Dim Str = Cromedriver1.ToString()
            Url = Cromedriver1.Url
        End If

       
    End Function

    Public Function PerformScript(ByVal Script As String) As Integer
        Dim js As IJavaScriptExecutor = Cromedriver1
        js.ExecuteScript(Script)
        Return Nothing
    End Function
    ''' <summary>
    ''' Kills every process named chromedriver on the machine, not just the one this instance
    ''' started.
    ''' </summary>
    Public Function DisposeForDriver()
        Dim List As System.Diagnostics.Process()
        Dim LiTemp As System.Diagnostics.Process()
        LiTemp = System.Diagnostics.Process.GetProcessesByName("chromedriver")
        For Each Proces As System.Diagnostics.Process In LiTemp
            Proces.Kill()
        Next
    End Function
    Public Function ClickOnCssClassLink(ByVal CssClass As String) As Integer
        'a.top 
        Dim ele = Cromedriver1.FindElementByClassName(CssClass)
        ele.Click()
        Return Nothing
    End Function
    Public Function PerformLinkByCssSelector(ByVal Url As String) As Integer
        On Error Resume Next
        Dim ele = Cromedriver1.FindElement(By.CssSelector(Url))
        ele.Click()
        Return Nothing
    End Function
    ''' <summary>
    ''' WindowHandles is indexed from zero in the order the driver reports. An index past the last
    ''' tab throws, because this method has no error handler.
    ''' </summary>
    Public Function SwitchToTab(ByVal tab As Integer) As Integer
        Dim Strtab As String = Cromedriver1.WindowHandles(tab).ToString
        Dim Switch = Cromedriver1.SwitchTo.Window(Strtab)
       Return Nothing
    End Function
    Public Function PerformXPath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ele = Cromedriver1.FindElement(By.XPath(ElementName))
        ele.Click()
        Return Nothing
    End Function
    Public Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        On Error Resume Next
        Dim ele = Cromedriver1.FindElement(By.XPath(ElementName))
        ele.SendKeys(Value)
        Return Nothing
    End Function
    ''' <summary>
    ''' Ends every process named chrome, which closes all Chrome windows, including any the driver
    ''' did not open.
    ''' </summary>
    Public Function QuitForDriver()
        Dim List As System.Diagnostics.Process()
        Dim LiTemp As System.Diagnostics.Process()
        LiTemp = System.Diagnostics.Process.GetProcessesByName("chrome")
        For Each Proces As System.Diagnostics.Process In LiTemp
            Proces.Kill()
        Next
    End Function
    ''' <summary>
    ''' Clicks each element whose text exactly equals Value2Check, so several matches mean several
    ''' clicks. With no match, nothing is clicked.
    ''' </summary>
    Public Function ClickElementFromMulti(ByVal ElementName As String, Value2Check As String) As Integer
        On Error Resume Next
        Dim ele As IList(Of IWebElement) = Cromedriver1.FindElements(By.CssSelector(ElementName))
        For Each cuValue As IWebElement In ele
            If cuValue.Text = Value2Check
                cuValue.Click()
            End If
        Next

        Return Nothing
    End Function
    ''' <summary>
    ''' Clicks every XPath match whose text is anything other than exactly "logout", in document
    ''' order.
    ''' </summary>
    Public Function PerformXPathOnMulti(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ele As IList(Of IWebElement) = Cromedriver1.FindElements(By.XPath(ElementName))
        For Each cuValue As IWebElement In ele
            If cuValue.Text <> "logout" Then
                cuValue.Click()
            End If

        Next
        Return Nothing
    End Function
    Public Sub LoginByChrome(ByVal strPAN As String, ByVal strUserId As String, ByVal strPwd As String, ByVal strITR As String)
        On Error Resume Next
        ' The three values are typed in the order the login form expects: strPAN into the user
        ' name, strUserId into the password field, and strPwd into dateField.
        Navigate("https://www.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html")
        PerformsendKeysById("Login_userName", strPAN)
        PerformsendKeysById("Login_password", strUserId)
        PerformsendKeysById("dateField", strPwd)
        ' Busy-waits with no delay until the account home page loads. It leaves early on the
        ' address-update page, after running the page's backToDashboard script, or when the home
        ' URL carries an ID query.
        Do Until Url.Contains("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html")
            If Url.Contains("https://www.incometaxindiaefiling.gov.in/e-Filing/Services/AuthUpdateAddressDtlsLink.html") Then
                PerformScript("backToDashboard();")  
                Exit Do
            End If
            If Url.Contains("https://www.incometaxindiaefiling.gov.in/e-Filing/MyAccount/MyAccountHome.html?ID") Then
                Exit Do
            End If
        Loop
        ' Exit Do at the end means the body runs at most once, only when a link of class top has
        ' text. Its steps open the upload-return form and choose the year (the first four
        ' characters of strAY), the return type, and mode U.
        Do While CheckForControl("a[class='top']") = True
            ClickElementFromMulti("a[class='top']", "e-File")
            PerformLinkByCssSelector("[href*='OnlineAndUploadItrLink.html']")
            PerformDropdownselectByValueById("finYear", Left(strAY, 4))
            PerformDropdownselectByValueById("returnType", strITR)
            PerformDropdownselectByValueById("mode", "U")
            Exit Do
        Loop
    End Sub
End Class
