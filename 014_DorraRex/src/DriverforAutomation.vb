' Wraps one Selenium RemoteWebDriver session for a browser chosen by name in the constructor, and
' gives helpers that find elements by XPath, CSS selector, id, name, class or tag and then click,
' type into, select from or read them. Every method shares the driver and browserName fields, and
' browserName also decides which process names DisposeForDriver, Url and QuitForDriver look for. A
' caller builds an instance first, optionally with a download folder, then moves through pages
' with Navigate and the click and send-keys helpers, and can poll Url to find out whether the
' browser has closed. Most helpers use On Error Resume Next, so a missing element or a dead
' session yields the return type's default (0, False, Nothing or an empty string) instead of an
' exception. GetStringbyPath, ClickById, Clickamount, WaitForElementById and the retry inside
' ClickByXpath let exceptions reach the caller.
Imports System
Imports System.Linq
Imports System.Collections.Generic
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Safari
Imports OpenQA.Selenium.Edge
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Remote
Imports System.IO
Imports System.Threading
Imports System.Runtime.InteropServices
Imports System.Windows.Forms
Imports Microsoft.VisualBasic


Public Class DriverforAutomation
    ''' <summary>
    ''' Set only when strBrowser is exactly "Chrome", "FireFox", "IE", "Safari" or "Edge", matched
    ''' case-sensitively; for any other name it stays Nothing, and every later call fails, which
    ''' most helpers swallow.
    ''' </summary>
    Dim driver As OpenQA.Selenium.Remote.RemoteWebDriver = Nothing
    ''' <summary>
    ''' Keeps the constructor's browser string so teardown and liveness checks can choose which
    ''' process names to search; the spelling "FireFox" must match exactly.
    ''' </summary>
    Dim browserName As String = ""
    Public Sub New(ByVal strBrowser As String) 'I/P other then http web connection
        ' Runs before browserName is assigned, so on a new instance the field is still empty and
        ' no branch of DisposeForDriver matches.
        DisposeForDriver()
        browserName = strBrowser
        If strBrowser = "Chrome" Then
            ' Each driver executable is looked up in the application's startup folder, and
            ' HideCommandPromptWindow keeps the driver's console window from showing.
            Dim driverService As ChromeDriverService = ChromeDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim options As ChromeOptions = New ChromeOptions
            driverService.HideCommandPromptWindow = True
            options.Proxy = Nothing
            options.AddExcludedArgument("ignore-certifcate-errors")
            options.AddArguments("chrome.switches", "--disable-extensions")
            ' Makes PDF links download instead of opening in Chrome's built-in viewer.
            options.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            options.AddArgument("start-maximized")
            options.AddArgument("no-sandbox")
            options.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")
            driver = New ChromeDriver(driverService, options)
        ElseIf strBrowser = "FireFox" Then
            Dim firefoxDriverService As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(Application.StartupPath, "geckodriver.exe")
            Dim options As FirefoxOptions = New FirefoxOptions()
            firefoxDriverService.HideCommandPromptWindow = True
            firefoxDriverService.HideCommandPromptWindow = True
            ' Passed as the command timeout, so each WebDriver command may wait up to 1000 seconds
            ' for geckodriver to answer.
            Dim seconds As TimeSpan = TimeSpan.FromSeconds(1000)
            driver = New FirefoxDriver(firefoxDriverService, options, seconds)
        ElseIf strBrowser = "IE" Then
            Dim iedriverService As InternetExplorerDriverService = InternetExplorerDriverService.CreateDefaultService(Application.StartupPath, "IEDriverServer.exe")
            Dim options As InternetExplorerOptions = New InternetExplorerOptions()
            ' Ignoring the zoom level and the protected-mode settings lets the IE driver start
            ' even when zoom is not 100% or the security zones differ; unexpected alerts are left
            ' open rather than dismissed.
            options.IgnoreZoomLevel = True
            options.UnhandledPromptBehavior = UnhandledPromptBehavior.Ignore
            options.IntroduceInstabilityByIgnoringProtectedModeSettings = True
            iedriverService.HideCommandPromptWindow = True
            driver = New InternetExplorerDriver(iedriverService, options)
        ElseIf strBrowser = "Safari" Then
            Dim driverService As SafariDriverService = SafariDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim options As SafariOptions = New SafariOptions
            driverService.HideCommandPromptWindow = True
            driver = New SafariDriver(driverService, options)
        ElseIf strBrowser = "Edge" Then
            Dim driverService As EdgeDriverService = EdgeDriverService.CreateDefaultService(Application.StartupPath, "msedgedriver.exe")
            Dim options As EdgeOptions = New EdgeOptions
            driverService.HideCommandPromptWindow = True
            driver = New EdgeDriver(driverService, options)
        End If
    End Sub
    ''' <summary>
    ''' Chooses the browser the same way as the one-argument constructor, but also sends downloads
    ''' to downloadFilepath and creates that folder first if it does not exist.
    ''' </summary>
    Sub New(ByVal strBrowser As String, ByVal downloadFilepath As String)
        DisposeForDriver()
        browserName = strBrowser
        ' CreateDirectory also creates any missing parent folders, so a nested path works.
        If Not Directory.Exists(downloadFilepath) Then
            Directory.CreateDirectory(downloadFilepath)
        End If
        ' Used as Chrome's nested "download" preference and as a raw capability for IE and Safari;
        ' prompt_for_download is stored as the string "false", not as a Boolean.
        Dim dict As Dictionary(Of String, Object) = New Dictionary(Of String, Object)()
        dict.Add("prompt_for_download", "false")
        dict.Add("default_directory", downloadFilepath)

        If strBrowser = "Chrome" Then
            Dim driverService As ChromeDriverService = ChromeDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim options As ChromeOptions = New ChromeOptions()
            driverService.HideCommandPromptWindow = True
            options.Proxy = Nothing
            options.AddExcludedArgument("ignore-certifcate-errors")
            options.AddArguments("chrome.switches", "--disable-extensions")
            options.AddArgument("no-sandbox")
            options.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            options.AddArgument("start-maximized")
            ' The dictionary becomes one nested preference object, which yields
            ' download.prompt_for_download and download.default_directory.
            options.AddUserProfilePreference("download", dict)
            options.AddArgument("no-sandbox")
            options.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")
            driver = New ChromeDriver(driverService, options)
        ElseIf strBrowser = "FireFox" Then
            Dim firefoxDriverService As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(Application.StartupPath, "geckodriver.exe")
            Dim options As FirefoxOptions = New FirefoxOptions()
            ' folderList 2 tells Firefox to save into browser.download.dir instead of its default
            ' folder, and showWhenStarting False keeps the download panel closed.
            options.SetPreference("browser.download.dir", downloadFilepath)
            options.SetPreference("browser.download.folderList", 2)
            options.SetPreference("browser.download.manager.showWhenStarting", False)
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/x-gzip")
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/zip")
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/pdf")
            ' Turning off the built-in PDF viewer sends PDF responses through the download
            ' handling set above.
            options.SetPreference("pdfjs.disabled", True)
            ' Firefox is expected at this fixed install path; if it is installed elsewhere the
            ' driver cannot start it.
            firefoxDriverService.FirefoxBinaryPath = "C:\Program Files\Mozilla Firefox\firefox.exe"
            firefoxDriverService.HideCommandPromptWindow = True
            Dim seconds As TimeSpan = TimeSpan.FromSeconds(1000)
            driver = New FirefoxDriver(firefoxDriverService, options, seconds)
        ElseIf strBrowser = "IE" Then
            Dim iedriverService As InternetExplorerDriverService = InternetExplorerDriverService.CreateDefaultService(Application.StartupPath, "InternetExplorerDriver.exe")
            Dim options As InternetExplorerOptions = New InternetExplorerOptions()
            iedriverService.HideCommandPromptWindow = True
            options.AddAdditionalCapability("download", dict)
            driver = New InternetExplorerDriver(iedriverService, options)
        ElseIf strBrowser = "Safari" Then
            Dim driverService As SafariDriverService = SafariDriverService.CreateDefaultService(Application.StartupPath, "")
            Dim options As SafariOptions = New OpenQA.Selenium.Safari.SafariOptions()
            driverService.HideCommandPromptWindow = True
            options.AddAdditionalCapability("download", dict)
            driver = New OpenQA.Selenium.Safari.SafariDriver(driverService, options)
        ElseIf strBrowser = "Edge" Then
            Dim driverService As EdgeDriverService = EdgeDriverService.CreateDefaultService(Application.StartupPath, "msedgedriver.exe")
            Dim options As EdgeOptions = New EdgeOptions()
            driverService.HideCommandPromptWindow = True
            ' Edge gets only the target folder, as a capability named download.default_directory.
            options.AddAdditionalCapability("download.default_directory", downloadFilepath)
            driver = New EdgeDriver(driverService, options)
        End If
    End Sub
    ''' <summary>
    ''' Returns the visible text of the first XPath match; no match and any exception both give an
    ''' empty string, so an empty result can also mean the element was missing.
    ''' </summary>
    Public Function getInnerTextbyXpath(ByVal elementName As String) As String
        Dim strResult As String = ""
        Try
            Dim elements As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))
            If elements.Count > 0 Then
                getInnerTextbyXpath = elements(0).Text
            Else
                getInnerTextbyXpath = strResult
            End If
        Catch ex As Exception
            getInnerTextbyXpath = strResult
        End Try
    End Function
    ''' <summary>
    ''' Kills every process on the machine that carries the current browser's driver executable
    ''' name, not only the one this instance started, then calls Quit. Edge and Safari match no
    ''' branch, so nothing happens for them. Under On Error Resume Next, a failed Kill, or a Quit on
    ''' a session whose driver is already gone, is ignored and the method continues. It has no
    ''' declared return type and returns Nothing.
    ''' </summary>
    Public Function DisposeForDriver()
        On Error Resume Next
        If browserName = "Chrome" Then
            Dim killed As Process() = Process.GetProcessesByName("chromedriver")
            Dim intToKill As Integer = killed.Length
            If intToKill > 0 Then
                ' Walks the array from the last index down to 0; with 3 processes it kills indexes
                ' 2, 1 and 0.
                While (intToKill > 0)
                    killed(intToKill - 1).Kill()
                    intToKill = intToKill - 1
                End While
                ' Chrome calls Quit only when at least one chromedriver process was found; the
                ' Firefox and IE branches call it unconditionally.
                driver.Quit()
            End If
        ElseIf browserName = "FireFox" Then
            Dim killed As Process() = Process.GetProcessesByName("geckodriver")
            ' Declared as Object, so the loop's comparison and subtraction are late-bound; the
            ' countdown otherwise works as in the Chrome branch.
            Dim intToKill As Object = killed.Length
            While (intToKill > 0)
                killed(intToKill - 1).Kill()
                intToKill = intToKill - 1
            End While
            driver.Quit()
        ElseIf browserName = "IE" Then
            Dim killed As Process() = Process.GetProcessesByName("IEDriverServer")
            Dim intToKill As Object = killed.Length
            While (intToKill > 0)
                killed(intToKill - 1).Kill()
                intToKill = intToKill - 1
            End While
            driver.Quit()
        End If
    End Function
    ''' <summary>
    ''' FindElement throws when nothing matches; Resume Next skips the assignment, webElement stays
    ''' Nothing and the result is False.
    ''' </summary>
    Public Function CheckForControlByXpath(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim webElement As IWebElement = driver.FindElement(By.XPath(ElementName))
        If Not webElement Is Nothing Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Returns True only when an element with this id exists and its visible text is non-empty, so
    ''' a present but empty or hidden element counts as absent.
    ''' </summary>
    Public Function CheckForControlById(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        If webElement.Text <> "" Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' ElementName is a CSS selector here; the result follows the same logic as
    ''' CheckForControlByXpath.
    ''' </summary>
    Public Function CheckForControl(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim webElement As IWebElement = driver.FindElement(By.CssSelector(ElementName))
        If Not webElement Is Nothing Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Clicks every CSS match whose visible text equals Value2Check exactly and does not stop after
    ''' the first, so several identical entries are all clicked. Nothing sets the result, so the
    ''' method returns 0.
    ''' </summary>
    Public Function ClickElementFromMulti(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each w As IWebElement In webElements
            If w.Text = Value2Check Then
                w.Click()
            End If
        Next
    End Function
    ''' <summary>
    ''' Clicks only the first CSS match whose text contains Value2Check and whose href contains
    ''' checkInsideUrl, then exits; an element whose text matches but whose link does not is passed
    ''' over. Both tests are case-sensitive substring checks.
    ''' </summary>
    Public Function ClickElementFromMultiContainsWith(ByVal ElementName As String, ByVal Value2Check As String, ByVal checkInsideUrl As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each w As IWebElement In webElements
            Dim url As Object = w.GetAttribute("href")
            If w.Text.Contains(Value2Check) Then
                If url.Contains(checkInsideUrl) Then
                    w.Click()
                    Exit Function
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Clicks the first element whose text contains Value2Check, then switches to the window at
    ''' index 1, the second open window, so it assumes the click opened a new tab.
    ''' </summary>
    Public Function ClickElementFromMultiContains(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each w As IWebElement In webElements
            If w.Text.Contains(Value2Check) Then
                w.Click()
                SwitchToTab(1)
                w.SendKeys(("Ctrl+S"))
                Exit Function
            End If
        Next
    End Function
    ''' <summary>
    ''' Returns the href of the first CSS match whose text contains Value2Check; when none matches,
    ''' the String default Nothing is returned.
    ''' </summary>
    Public Function getDownloadUrl(ByVal ElementName As String, ByVal Value2Check As String) As String
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim DownloadUrl As String
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each w As IWebElement In webElements
            If w.Text.Contains(Value2Check) Then
                DownloadUrl = w.GetAttribute("href")
                Return DownloadUrl
            End If
        Next
    End Function
    ''' <summary>
    ''' Clicks every XPath match except those whose text is exactly "logout"; other casings, such as
    ''' "Logout", are clicked.
    ''' </summary>
    Public Function PerformXPathOnMulti(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.XPath(ElementName))
        For Each w As IWebElement In webElements
            If w.Text <> "logout" Then
                w.Click()
            End If
        Next
    End Function
    ''' <summary>
    ''' Clicks the first XPath match; if none exists the error is swallowed and nothing is clicked.
    ''' </summary>
    Public Function PerformXPath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.XPath(ElementName))
        webElement.Click()
    End Function
    ''' <summary>
    ''' Clicks every XPath match whose text contains value2check, not just the first.
    ''' </summary>
    Public Function PerformXPathWithContentCheck(ByVal ElementName As String, ByVal value2check As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IList(Of IWebElement) = driver.FindElements(By.XPath(ElementName))
        For Each w As IWebElement In webElement
            If w IsNot Nothing Then
                If w.Text.Contains(value2check) Then
                    w.Click()
                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Types Value into the first XPath match; SendKeys adds to any text the field already holds.
    ''' </summary>
    Public Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.XPath(ElementName))
        webElement.SendKeys(Value)
    End Function
    ''' <summary>
    ''' Types into every element with this id and returns 0 even when none was found.
    ''' </summary>
    Public Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.Id(ElementName))
        For Each w As IWebElement In webElements
            w.SendKeys(ElementValue)
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Works like the by-id version, but every element that shares the name attribute, such as a
    ''' group of inputs all named alike, receives the text.
    ''' </summary>
    Public Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement) = driver.FindElements(By.Name(ElementName))
        For Each w As IWebElement In webElements
            w.SendKeys(ElementValue)
        Next
        Return 0
    End Function
    ''' <summary>
    ''' SelectElement wraps a select element, and its constructor throws for any other tag; that
    ''' error is swallowed. SelectByIndex is zero-based, so 0 picks the first option.
    ''' </summary>
    Public Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByIndex(ElementValue)
    End Function
    Public Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByIndex(ElementValue)
    End Function
    ''' <summary>
    ''' SelectByValue matches the option's value attribute, not its shown text.
    ''' </summary>
    Public Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByValue(ElementValue)
    End Function
    Public Function PerformDropdownselectByValueByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByValue(ElementValue)
    End Function
    ''' <summary>
    ''' SelectByText matches the option's visible text exactly.
    ''' </summary>
    Public Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByText(ElementValue)
    End Function
    Public Function PerformDropdownselectByTextByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        Dim selectList As SelectElement = New SelectElement(webElement)
        selectList.SelectByText(ElementValue)
    End Function
    ''' <summary>
    ''' Tries id first and falls back to name only when the id search finds nothing; returns Nothing
    ''' when neither finds anything, so callers must check for Nothing before iterating.
    ''' </summary>
    Public Function getListofElementsbyIdOrName(ByVal Element As String) As IList(Of IWebElement)
        On Error Resume Next
        Dim elements As IList(Of IWebElement)
        elements = driver.FindElements(By.Id(Element))
        If elements.Count > 0 Then
            getListofElementsbyIdOrName = elements
        Else
            elements = driver.FindElements(By.Name(Element))
            If elements.Count > 0 Then
                Return elements
            Else
                Return Nothing
            End If
        End If
    End Function
    ''' <summary>
    ''' typeToSet picks the mode, "Text", "Value" or "Index", and any other string selects nothing.
    ''' For Index, Value2Set goes through CInt, so "2" selects the third option, while a non-numeric
    ''' value throws and is swallowed. Returns 0 in every case.
    ''' </summary>
    Public Function PerformDropdownUsingWebElement(ByVal wElement As IWebElement, ByVal Value2Set As String, ByVal typeToSet As String) As Integer
        On Error Resume Next
        Dim selectList As SelectElement
        selectList = New SelectElement(wElement)
        If Not IsNothing(selectList) Then
            If typeToSet = "Text" Then
                selectList.SelectByText(Value2Set)
            ElseIf typeToSet = "Value" Then
                selectList.SelectByValue(Value2Set)
            ElseIf typeToSet = "Index" Then
                selectList.SelectByIndex(CInt(Value2Set))
            End If
        End If
        Return 0
    End Function
    ''' <summary>
    ''' Clicks the first element with this id, which selects it when it is a radio button.
    ''' </summary>
    Public Function PerformRadioClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        webElement.Click()
        Return 0
    End Function
    Public Function PerformRadioClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        webElement.Click()
        Return 0
    End Function
    ''' <summary>
    ''' Submit sends the form that contains the element instead of clicking the element.
    ''' </summary>
    Public Function PerformButtonClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Id(ElementName))
        webElement.Submit()
        Return 0
    End Function
    ''' <summary>
    ''' Clicks the element whose id is btnSubmit, located by a fixed XPath.
    ''' </summary>
    Public Function PerformButtonClickByXpath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.XPath(".//*[@id = 'btnSubmit']"))
        webElement.Click()
        Return 0
    End Function
    Public Function PerformButtonClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        webElement.Submit()
        Return 0
    End Function
    ''' <summary>
    ''' Loads Url in the current window; any navigation error is ignored and 0 is returned.
    ''' </summary>
    Public Function Navigate(ByVal Url As String) As Integer
        On Error Resume Next
        driver.Navigate.GoToUrl(Url)
        Return 0
    End Function
    ''' <summary>
    ''' Also serves as a liveness check. It returns the current URL only when the session has an id,
    ''' the browser process is running and the driver process is running; otherwise it returns an
    ''' empty string. A missing session or browser process also triggers DisposeForDriver, while a
    ''' missing driver process alone does not. Any exception disposes and returns empty, and Safari
    ''' or an unknown name falls through to empty.
    ''' </summary>
    Public Function Url() As String
        Try
            If browserName = "Chrome" Then
                ' Process names are checked across the whole machine, so any running Chrome window
                ' counts, even one this driver did not start.
                Dim chromeprocess As Process() = Process.GetProcessesByName("chrome")
                Dim chromedriver As Process() = Process.GetProcessesByName("chromedriver")
                ' A null SessionId means the session was never created or has ended.
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ""
                End If
                ' The browser is gone while the driver may remain, so tear down and report no URL.
                If chromeprocess.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                End If
                ' The driver process is gone, so report no URL without disposing.
                If chromedriver.Length = 0 Then
                    Return ""
                End If
                Dim s As String = driver.ToString()
                Return driver.Url
            ElseIf browserName = "FireFox" Then
                Dim firefoxprocess As Process() = Process.GetProcessesByName("firefox")
                Dim firefoxdriver As Process() = Process.GetProcessesByName("geckodriver")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ""
                End If
                If firefoxprocess.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                End If
                If firefoxdriver.Length = 0 Then
                    Return ""
                End If
                Return driver.Url
            ElseIf browserName = "Edge" Then
                Dim edgeprocess As Process() = Process.GetProcessesByName("msedge")
                Dim edgedriver As Process() = Process.GetProcessesByName("msedgedriver")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ""
                End If
                If edgeprocess.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                End If
                If edgedriver.Length = 0 Then
                    Return ""
                End If
                Return driver.Url
            ElseIf browserName = "IE" Then
                Dim ieprocess As Process() = Process.GetProcessesByName("iexplore")
                Dim iedriver As Process() = Process.GetProcessesByName("IEDriverServer")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ""
                End If
                If ieprocess.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                End If
                If iedriver.Length = 0 Then
                    Return ""
                End If
                Return driver.Url
            End If
            Return ""
        Catch ex As Exception
            DisposeForDriver()
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Casts the RemoteWebDriver to IJavaScriptExecutor and runs the script in the current page;
    ''' the script's result is discarded and errors are swallowed.
    ''' </summary>
    Public Function PerformScript(ByVal Script As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        js = driver
        js.ExecuteScript(Script)
    End Function
    ''' <summary>
    ''' Returns True only when the whole page source equals this fixed message, so any ordinary page
    ''' gives False; an exception from PageSource is not caught here.
    ''' </summary>
    Public Function DriverClose() As Boolean
        Dim driverclose1 As Boolean = False
        If driver.PageSource = "Function evaluation disabled because a previous function evaluation timed out. You must continue execution to reenable function evaluation." Then
            driverclose1 = True
        End If
        Return driverclose1
    End Function
    ''' <summary>
    ''' Kills every process named after the browser itself, not its driver, including browser
    ''' windows the driver did not open. It does not call Quit, and Edge and Safari match no branch.
    ''' </summary>
    Public Sub QuitForDriver()
        If browserName = "Chrome" Then
            Dim processess As Process() = Process.GetProcessesByName("chrome")
            For Each proc As Process In processess
                proc.Kill()
            Next
        ElseIf browserName = "FireFox" Then
            Dim firefoxprocess As Process() = Process.GetProcessesByName("firefox")
            For Each proc As Process In firefoxprocess
                proc.Kill()
            Next
        ElseIf browserName = "IE" Then
            Dim ieprocess As Process() = Process.GetProcessesByName("iexplore")
            For Each proc As Process In ieprocess
                proc.Kill()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Acts only while the session is alive. After clicking the element it presses End and then
    ''' Enter twice through My.Computer.Keyboard.SendKeys, which types into whichever window has OS
    ''' focus instead of going through WebDriver, so the browser must be in front. The sleeps of 1
    ''' s, 2 s and 1.5 s give the page time between keys.
    ''' </summary>
    Public Function SelectAndSendEnterkey(ByVal ElementID As String) As Integer
        On Error Resume Next
        If sessionchecker() = False Then
            Dim sfile As IWebElement = driver.FindElement(By.Id(ElementID))
            If sfile Is Nothing Then
                Dim z As Boolean = True
            Else
                sfile.Click()
                Thread.Sleep(1000)
                My.Computer.Keyboard.SendKeys("{END}")
                Thread.Sleep(2000)
                My.Computer.Keyboard.SendKeys("{ENTER}")
                Thread.Sleep(1500)
                My.Computer.Keyboard.SendKeys("{ENTER}")
                Return 0
            End If
        Else
        End If
    End Function
    ''' <summary>
    ''' Returns True when the session has no id; otherwise the function ends without a Return and
    ''' yields False.
    ''' </summary>
    Public Function sessionchecker() As Boolean
        If driver.SessionId Is Nothing Then
            Return True
        End If
    End Function
    Public Function ClickOnCssClassMul_Link(ByVal CssClass As String) As Integer
        On Error Resume Next
        ' Item(1) is the second element with this class because the list is zero-based; fewer than
        ' two matches raise an error, which is swallowed.
        Dim webElement As IWebElement = driver.FindElementsByClassName(CssClass).Item(1)
        webElement.Click()
        Return 0
    End Function
    Public Function ClickOnCssClassLink(ByVal CssClass As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElementByClassName(CssClass)
        webElement.Click()
        Return 0
    End Function
    Public Function PerformLinkByCssSelector(ByVal Url As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.CssSelector(Url))
        webElement.Click()
        Return 0
    End Function
    ''' <summary>
    ''' tab is a zero-based index into WindowHandles, so 1 is the second window opened; an
    ''' out-of-range index is swallowed and the current window stays active.
    ''' </summary>
    Public Function SwitchToTab(ByVal tab As Integer) As Integer
        On Error Resume Next
        Dim newWindow As String = driver.WindowHandles(tab).ToString()
        driver.SwitchTo().Window(newWindow)
        Return 0
    End Function
    ''' <summary>
    ''' Copies the matches into a new List; no matches give an empty list, but a lookup that throws
    ''' leaves the return value as Nothing.
    ''' </summary>
    Public Function GetHtmlDocumentByxPath(ByVal Element As String) As List(Of IWebElement)
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        GetHtmlDocumentByxPath = New List(Of IWebElement)(driver.FindElements(By.XPath(Element)))
    End Function
    ''' <summary>
    ''' Returns the element's inner HTML, or Nothing for a null element.
    ''' </summary>
    Public Function GetHtmlDocumentFromMulti(ByVal WELEMENT As IWebElement) As String
        On Error Resume Next
        If Not WELEMENT Is Nothing Then
            Dim webElementCode As String = WELEMENT.GetAttribute("innerHTML")
            Return webElementCode
        End If
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the tag matches only when there are two or more; a single match, such as one table
    ''' on the page, gives Nothing, just as zero matches do.
    ''' </summary>
    Public Function GetHtmlDocuments(ByVal Element As String) As IList(Of IWebElement)
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IList(Of IWebElement)
        webElement = driver.FindElements(By.TagName(Element))
        If webElement.Count > 1 Then
            Return webElement
        Else
            Return Nothing
        End If
    End Function
    ''' <summary>
    ''' Returns True when the first element with this tag name has non-empty visible text.
    ''' </summary>
    Public Function CheckForControlByTagName(ByVal Element As String) As Boolean
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.TagName(Element))
        If Not webElement.Text = "" Then
            Return True
        End If
        Return False
    End Function
    ''' <summary>
    ''' Searches each container in order and returns the match count of the first one where
    ''' xpathstring finds anything; containers with 0, 5 and 3 hits give 5. The XPath runs from each
    ''' element, but one that starts with // still searches the whole document. There is no error
    ''' handling, so a Nothing list or a bad XPath throws to the caller.
    ''' </summary>
    Public Function GetCountofPages(ByVal listofWebElement2Search As IList(Of IWebElement), ByVal xpathstring As String) As Integer
        For Each searchElement As IWebElement In listofWebElement2Search
            Dim listofWelement As IList(Of IWebElement) = searchElement.FindElements(By.XPath(xpathstring))
            If Not listofWelement Is Nothing Then
                If listofWelement.Count > 0 Then
                    Return listofWelement.Count
                End If
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Performs the same search as GetCountofPages but returns the first non-empty list itself
    ''' instead of its count, or Nothing when no container yields matches.
    ''' </summary>
    Public Function GetPaginationItems(ByVal listofelements As IList(Of IWebElement), ByVal xpathString As String) As IList(Of IWebElement)
        For Each IWeb As IWebElement In listofelements
            Dim listofWEB As IList(Of IWebElement) = IWeb.FindElements(By.XPath(xpathString))
            If Not listofWEB Is Nothing Then
                If listofWEB.Count > 0 Then
                    Return listofWEB
                End If
            End If
        Next
        Return Nothing
    End Function
    ''' <summary>
    ''' Returns the number of XPath matches, or 0 when the lookup fails.
    ''' </summary>
    Public Function GetCountByxPath(ByVal Element As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElements As IList(Of IWebElement)
        webElements = driver.FindElements(By.XPath(Element))
        Return webElements.Count
    End Function
    ''' <summary>
    ''' Clicks the first element that carries this class name; By.ClassName accepts one class, not a
    ''' space-separated list.
    ''' </summary>
    Public Sub PerformClickByCssClass(ByVal Element As String)
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement
        webElement = driver.FindElement(By.ClassName(Element))
        webElement.Click()
    End Sub
    ''' <summary>
    ''' Returns True when the page source contains this fixed message; otherwise the function ends
    ''' without a Return and yields False.
    ''' </summary>
    Public Function PageSource() As Boolean
        If driver.PageSource.Contains("No e-Filing records found.") Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the same substring test as PageSource against a different fixed message, and returns
    ''' False when it is absent.
    ''' </summary>
    Public Function PageSource_OutStanding() As Boolean
        If driver.PageSource.Contains("User ID or Password is invalid.") Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Runs the same substring test against another fixed message; the spacing inside the string
    ''' must match the page exactly.
    ''' </summary>
    Public Function AadhaarLinked() As Boolean
        If driver.PageSource.Contains("Your PAN is linked to Aadhaar Number  XXXX XXXX") Then
            Return True
        End If
    End Function
    ''' <summary>
    ''' Returns the third match's text only when the XPath yields exactly three elements, then
    ''' pauses 1.5 s; any other count returns Nothing.
    ''' </summary>
    Public Function getInnerText(ByVal elementName As String) As String
        On Error Resume Next
        Dim elements As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))
        If elements.Count = 3 Then
            Dim display As String = elements(2).Text
            getInnerText = elements(2).Text
            Thread.Sleep(1500)
        Else

        End If
    End Function
    ''' <summary>
    ''' Sends a Tab keystroke to the element, which moves keyboard focus to the next field.
    ''' </summary>
    Public Sub TabKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim element As IWebElement = driver.FindElement(By.XPath(elementName))
        element.SendKeys(OpenQA.Selenium.Keys.Tab)
    End Sub
    ''' <summary>
    ''' Returns the visible text of the first element with the given tag, so "body" gives the page's
    ''' text; with no declared return type, it returns Object.
    ''' </summary>
    Public Function GetContent(ByVal Body As String)
        On Error Resume Next
        Dim content As String = driver.FindElementByTagName(Body).Text
        Return content
    End Function
    ''' <summary>
    ''' Looks the element up twice and returns its text; there is no error handling, so a missing
    ''' element throws NoSuchElementException to the caller.
    ''' </summary>
    Public Function GetStringbyPath(ByVal xpathstring As String) As String
        Dim Element As IWebElement = driver.FindElement(By.XPath(xpathstring))
        Dim ItemSponsor As String = driver.FindElement(By.XPath(xpathstring)).Text
        Return (ItemSponsor)
    End Function
    ''' <summary>
    ''' Clicks by id and lets a missing element's exception reach the caller; it returns Nothing.
    ''' </summary>
    Public Function ClickById(ByVal id As String)
        Dim pathButton As IWebElement = driver.FindElement(By.Id(id))
        pathButton.Click()
    End Function
    ''' <summary>
    ''' Polls until the element with this id is visible; after timeoutSeconds, WebDriverWait throws
    ''' WebDriverTimeoutException, which is not caught here.
    ''' </summary>
    Public Function WaitForElementById(ByVal elementId As String, ByVal timeoutSeconds As Integer)
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(timeoutSeconds))
        wait.Until(ExpectedConditions.ElementIsVisible(By.Id(elementId)))
    End Function
    ''' <summary>
    ''' Tries the given XPath first. On failure, three specific overlay button paths are retried
    ''' with cdk-overlay-5 in place of cdk-overlay-4 and the same span index, so a failed span[3]
    ''' button under overlay 4 leads to a click on span[3] under overlay 5. Any other failing path
    ''' just returns 0, and an exception thrown by the retry reaches the caller.
    ''' </summary>
    Public Function ClickByXpath(ByVal path As String) As Integer
        Try
            Dim pathButton As IWebElement = driver.FindElement(By.XPath(path))
            pathButton.Click()
            Return 0
        Catch ex As Exception
            If path = "//*[@id='cdk-overlay-4']/div/div/span[4]/span/button" Then
                driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[4]/span/button")).Click()
            End If
            If path = "//*[@id='cdk-overlay-4']/div/div/span[3]/span/button" Then
                driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[3]/span/button")).Click()
            End If
            If path = "//*[@id='cdk-overlay-4']/div/div/span[2]/span/button" Then
                driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[2]/span/button")).Click()
            End If
            Return 0
        End Try
    End Function
    Public Function DemandStatus() As Boolean
        ' Or evaluates both Contains calls, so the page source is fetched twice; the result is
        ' True when either message is present and False by default.
        If driver.PageSource.Contains("No Pending Actions Found") Or driver.PageSource.Contains("You have ITR(s) pending for verification") Then
            Return True
        Else

        End If
    End Function
    ''' <summary>
    ''' Returns True when the page source contains this prompt text, otherwise False.
    ''' </summary>
    Public Function PrevalidateBankAccount() As Boolean
        If driver.PageSource.Contains("Prevalidate your Bank Account") Then
            Return True
        Else

        End If
    End Function
    ''' <summary>
    ''' Reads list items 1 through 34 of a fixed list by their 1-based XPath position and clicks
    ''' each one whose text equals Value2Check exactly. All 34 positions are visited even after a
    ''' match, and a lookup error at any position is ignored.
    ''' </summary>
    Public Function clickinnerelement(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim str As Short
        str = 1
        ' Compares the Short counter with a fixed upper bound, and CShort keeps the increment in
        ' Short.
        Do While str <= 34
            Dim w As String = driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" & str.ToString() & "]")).Text
            If w = Value2Check Then
                driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" & str.ToString() & "]")).Click()
            End If
            str = CShort(str + 1)
        Loop
    End Function
    ''' <summary>
    ''' Runs the same scan as clickinnerelement over a different fixed list, covering positions 1
    ''' through 36.
    ''' </summary>
    Public Function clickinnerelement2(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim str As Short
        str = 1
        Do While str <= 36
            Dim w As String = driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" & str.ToString() & "]")).Text
            If w = Value2Check Then
                driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" & str.ToString() & "]")).Click()
            End If
            str = CShort(str + 1)
        Loop
    End Function
    ''' <summary>
    ''' Clears the named field, focuses it and types strAmt, so the amount replaces the field's text
    ''' instead of adding to it.
    ''' </summary>
    Public Function Checkamount(ByVal ElementName As String, ByVal strAmt As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        webElement.Clear()
        webElement.Click()
        webElement.SendKeys(strAmt)
        Return 0
    End Function
    ''' <summary>
    ''' Clicks the first element with this name; a missing element throws to the caller.
    ''' </summary>
    Public Function Clickamount(ByVal ElementName As String) As Integer
        Dim webElement As IWebElement = driver.FindElement(By.Name(ElementName))
        webElement.Click()
        Return 0
    End Function
    ''' <summary>
    ''' Waits up to 40 seconds for the current URL to contain strURL as a substring; a timeout is
    ''' swallowed, and False is returned in both cases, so the result does not report whether the
    ''' URL appeared.
    ''' </summary>
    Public Function WaitforURL(ByVal strURL As String)
        On Error Resume Next
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(40))
        wait.Until(ExpectedConditions.UrlContains(strURL))
        Return False

    End Function
    ''' <summary>
    ''' Returns the first XPath match's text; with no matches the index fails, the error is
    ''' swallowed and Nothing is returned.
    ''' </summary>
    Public Function GetArrayByxPath(ByVal Element As String) As String
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        Dim webElement As IList(Of IWebElement)
        webElement = driver.FindElements(By.XPath(Element))
        Return webElement(0).Text
    End Function
End Class
