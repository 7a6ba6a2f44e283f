' Drives one Chrome browser through Selenium WebDriver, created in the constructor and used by
' every method through Cromedriver1. Each helper locates an element by id, name, CSS selector,
' XPath, tag or class, then types into it, clicks it, submits it, picks a drop-down option or
' reads its text or HTML. Many helpers use On Error Resume Next, so a missing element leaves them
' returning their default value instead of throwing. LoginByChrome chains these helpers: navigate,
' run a script, wait, click, check the URL, then fill fields. DisposeForDriver and QuitForDriver
' end sessions by killing processes by name, not through the driver.
Imports NorraVio.TPITRMod1
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.PhantomJS
Imports System
Imports System.Threading
Imports OpenQA.Selenium.Interactions
Imports OpenQA.Selenium.Remote
Imports System.Linq
Imports mshtml
Imports OpenQA.Selenium.IE
Imports System.Runtime.InteropServices
Imports System.Reflection


Public Class DriverforAutomation
    Dim CromeService1 As ChromeDriverService = ChromeDriverService.CreateDefaultService
    Dim chromeOptions As New ChromeOptions
    Dim Cromedriver1 As ChromeDriver = Nothing
    Dim dsReturnFileDetails As New DataSet
    Dim strAppPath As String = Assembly.GetExecutingAssembly.Location


    ''' <summary>
    ''' Creating an instance launches chromedriver and a browser at once, with the driver's console
    ''' window hidden. A launch failure throws out of New.
    ''' </summary>
    Sub New()
        CromeService1.HideCommandPromptWindow = True
        chromeOptions.AddExcludedArgument("ignore-certifcate-errors")
        chromeOptions.AddArguments("chrome.switches", "--disable-extensions")
        Cromedriver1 = New ChromeDriver(CromeService1, chromeOptions)
    End Sub


    ''' <summary>
    ''' FindElement throws when nothing matches, and there is no error handler here, so the
    ''' exception reaches the caller. On success the method returns 0.
    ''' </summary>
    Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim Mymail As IWebElement
        Mymail = Cromedriver1.FindElement(By.Id(ElementName))
        Mymail.SendKeys(ElementValue)
        Return 0
    End Function

    ''' <summary>
    ''' Returns True only when the first element matching the CSS selector shows non-empty visible
    ''' text. A missing element throws.
    ''' </summary>
    Function CheckForControl(ByVal ElementName As String) As Boolean
        Dim Mymail As IWebElement
        Mymail = Cromedriver1.FindElement(By.CssSelector(ElementName))
        If Mymail.Text <> "" Then
            Return True
        Else
            Return False
        End If
    End Function

    Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim Mymail As IWebElement
        Mymail = Cromedriver1.FindElement(By.Name(ElementName))
        Mymail.SendKeys(ElementValue)
        Return 0
    End Function

    ''' <summary>
    ''' SelectElement accepts only a select element, and SelectByIndex is zero-based. The return
    ''' value is never set, so callers get 0.
    ''' </summary>
    Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Id(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByIndex(ElementValue)
    End Function
    Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Name(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByIndex(ElementValue)
    End Function
    Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Id(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByValue(ElementValue)
    End Function
    Function PerformDropdownselectByValueByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Name(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByValue(ElementValue)
    End Function


    Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Id(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByText(ElementValue)
    End Function
    Function PerformDropdownselectByTextByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        Dim drpbox As IWebElement
        drpbox = Cromedriver1.FindElement(By.Name(ElementName))
        Dim objSelect As SelectElement = New SelectElement(drpbox)
        objSelect.SelectByText(ElementValue)
    End Function
    ''' <summary>
    ''' Errors are swallowed, so 0 comes back even when no element has this id. The ByName variant
    ''' below has no handler and throws instead.
    ''' </summary>
    Function PerformradioClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim Radiobutton As IWebElement
        Radiobutton = Cromedriver1.FindElement(By.Id(ElementName))
        Radiobutton.Click()
        Return 0
    End Function
    Function PerformradioClickByName(ByVal ElementName As String) As Integer
        Dim Radiobutton As IWebElement
        Radiobutton = Cromedriver1.FindElement(By.Name(ElementName))
        Radiobutton.Click()
        Return 0
    End Function
    ''' <summary>
    ''' Submit sends the form that encloses the element rather than clicking it.
    ''' </summary>
    Function PerformButtonClickById(ByVal ElementName As String) As Integer
        Dim BtnButton As IWebElement
        BtnButton = Cromedriver1.FindElement(By.Id(ElementName))
        BtnButton.Submit()
        Return 0
    End Function

    Function PerformButtonClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim BtnButton As IWebElement
        BtnButton = Cromedriver1.FindElement(By.Name(ElementName))
        BtnButton.Submit()
        Return 0

    End Function
    Function Navigate(ByVal Url As String) As Integer
        Cromedriver1.Navigate().GoToUrl(Url)
        Return 0
    End Function
    ''' <summary>
    ''' Returns "" after killing chromedriver processes when the session id text is empty; otherwise
    ''' returns the current page address. If reading it fails, the error is swallowed and the result
    ''' stays Nothing.
    ''' </summary>
    Function Url() As String
        On Error Resume Next
        If Cromedriver1.SessionId.ToString = "" Then
            Dim str = Cromedriver1.SessionId.ToString
            DisposeForDriver()
            Url = ""
        Else
            Dim s = Cromedriver1.ToString
            Url = Cromedriver1.Url
        End If
    End Function


    ''' <summary>
    ''' Runs the script in the current page and discards any value it returns.
    ''' </summary>
    Function PerformScript(ByVal Script As String) As Integer
        Dim js As IJavaScriptExecutor = CType(Cromedriver1, IJavaScriptExecutor)
        js.ExecuteScript(Script)
    End Function
    ''' <summary>
    ''' Kills every process named chromedriver on the machine, including those owned by other driver
    ''' instances.
    ''' </summary>
    Function DisposeForDriver()
        Dim process__1 As Process() = Process.GetProcessesByName("chromedriver")
        For Each process As Process In process__1
            process.Kill()
        Next
    End Function

    ''' <summary>
    ''' Takes a single class name and clicks the first element that has it.
    ''' </summary>
    Function ClickOnCssClassLink(ByVal CssClass As String) As Integer
        Dim Element As IWebElement
        Element = Cromedriver1.FindElementByClassName(CssClass)
        Element.Click()
    End Function
    ''' <summary>
    ''' The Url parameter is used as a CSS selector, and lookup or click errors are swallowed.
    ''' </summary>
    Function PerformLinkByCssSelector(ByVal Url As String) As Integer
        On Error Resume Next
        Dim Element As IWebElement
        Element = Cromedriver1.FindElement(By.CssSelector(Url))
        Element.Click()
    End Function

    ''' <summary>
    ''' Window handles are indexed from zero in the order the driver reports them, and an index out
    ''' of range throws.
    ''' </summary>
    Function SwitchToTab(ByVal tab As Integer) As Integer
        Dim randomWindow As String = Me.Cromedriver1.WindowHandles(tab).ToString()
        Me.Cromedriver1.SwitchTo().Window(randomWindow)

    End Function
    Function PerformXPath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim XPath As IWebElement
        XPath = Cromedriver1.FindElement(By.XPath(ElementName))
        XPath.Click()
    End Function

    Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        On Error Resume Next
        Dim XPath As IWebElement
        XPath = Cromedriver1.FindElement(By.XPath(ElementName))
        XPath.SendKeys(Value)
    End Function
    ''' <summary>
    ''' Kills every chrome process on the machine, including browser windows the user opened
    ''' themselves.
    ''' </summary>
    Function QuitForDriver()
        Dim process__1 As Process() = Process.GetProcessesByName("chrome")
        For Each process As Process In process__1
            process.Kill()
        Next

    End Function
    ''' <summary>
    ''' Clicks every match whose visible text equals Value2Check exactly. If a click changes the
    ''' page, later elements can fail, and those errors are skipped.
    ''' </summary>
    Function ClickElementFromMulti(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim Myelement As IList(Of IWebElement) = Cromedriver1.FindElements(By.CssSelector((ElementName)))
        For Each MyElemt As IWebElement In Myelement
            If MyElemt.Text = Value2Check Then
                MyElemt.Click()
            End If
        Next

    End Function
    ''' <summary>
    ''' Clicks every XPath match whose text is not exactly "logout", a case-sensitive comparison.
    ''' </summary>
    Function PerformXPathOnMulti(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim MyXPath As IList(Of IWebElement) = Cromedriver1.FindElements(By.XPath(ElementName))
        For Each LoginUrl As IWebElement In MyXPath
            If LoginUrl.Text <> "logout" Then
                LoginUrl.Click()
            End If
        Next
    End Function


    ''' <summary>
    ''' Closes the dialog through a jQuery call, waits one second for the page, then clicks the
    ''' first pri_btn element. The login fields are filled, with strPAN and strUserId, only when the
    ''' browser lands on the exact login-page address tested in the If. All errors in the sequence
    ''' are swallowed.
    ''' </summary>
    Public Sub LoginByChrome(ByVal strPAN As String, ByVal strUserId As String, ByVal strPwd As String, ByVal strITR As String)
        On Error Resume Next

        Navigate("https://www.incometaxindiaefiling.gov.in/home")
        PerformScript("$('#pmgky').dialog('close');")
        System.Threading.Thread.Sleep(1000)
        ClickOnCssClassLink("pri_btn")
        If Url() = "https://portal.incometaxindiaefiling.gov.in/e-Filing/UserLogin/LoginHome.html?lang=eng" Then
            PerformsendKeysById("Login_userName", strPAN)
            PerformsendKeysById("Login_password", strUserId)

        End If
    End Sub

    Function CheckForControlByTagName(ByVal Element As String) As Boolean
        On Error Resume Next
        Dim MyHtml As IWebElement
        MyHtml = Cromedriver1.FindElement(By.TagName((Element)))
        If MyHtml.Text <> "" Then
            Return True
        End If
        Return False
    End Function
    Function GetHtmlDocumentFromMulti(ByVal WELEMENT As IWebElement) As String
        On Error Resume Next
        If Not (WELEMENT Is Nothing) Then
            Dim html = WELEMENT.GetAttribute("innerHTML")
            Return html
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns True when the page source contains the no-records message, otherwise the default
    ''' False.
    ''' </summary>
    Function PageSource() As Boolean
        If Cromedriver1.PageSource.Contains("No e-Filing records found.") Then
            PageSource = True
        End If
    End Function
    ''' <summary>
    ''' Returns the list only when more than one element has the tag. With one element or none, the
    ''' result is Nothing.
    ''' </summary>
    Function GetHtmlDocuments(ByVal Element As String) As IList(Of IWebElement)
        On Error Resume Next
        Dim MyHtml As IList(Of IWebElement) = Cromedriver1.FindElements(By.TagName((Element)))
        If MyHtml.Count > 1 Then
            Return MyHtml
        End If
        Return Nothing
    End Function


End Class
