' Wraps one Selenium RemoteWebDriver for scripted browser work. A constructor picks Chrome,
' Firefox, Internet Explorer, Safari or Edge by an exact, case-sensitive name and starts the
' matching driver executable from the working directory, optionally sending downloads to a chosen
' folder. Every other member works on that single driver field: it finds elements by id, name,
' XPath, CSS selector, class or tag, then clicks, types, picks dropdown options, reads text or
' HTML, or tests the page source for fixed phrases. Most members run under On Error Resume Next,
' so a failed lookup or action is swallowed and the caller gets 0, False or Nothing. The stored
' browser name decides which processes DisposeForDriver, Url and QuitForDriver look at.
Imports System.IO
Imports HtmlAgilityPack
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Remote
Imports OpenQA.Selenium.Safari
Imports OpenQA.Selenium.Support.UI

' <Summary>
' Class for handling element on webpage using Selenium(WebDriver)
' </Summary>
Public Class DriverforAutomation
#Region "Global Variables"
    ''' <summary>
    ''' Captured when the instance is created and passed to each CreateDefaultService call, so
    ''' driver executables such as chromedriver.exe must sit in the process's working directory at
    ''' that moment, not necessarily beside the assembly.
    ''' </summary>
    Private strpath As String = Environment.CurrentDirectory.ToString()
    ''' <summary>
    ''' The single browser session every member uses; it stays Nothing if the constructor gets a
    ''' browser name it does not recognise, and later calls then act on Nothing.
    ''' </summary>
    Private driver As RemoteWebDriver = Nothing
    ''' <summary>
    ''' Must be exactly "Chrome", "FireFox", "IE", "Safari" or "Edge" (case matters, note the
    ''' capital F in FireFox); the cleanup and URL-check members branch on this same text.
    ''' </summary>
    Private browserName As String = ""
#End Region

#Region "Page Setup"
    ''' <summary>
    ''' Starts a browser session with default download handling; an unrecognised name leaves driver
    ''' unset and raises no error.
    ''' </summary>
    Public Sub New(ByVal strBrowser As String)
        ' Runs before browserName is assigned, so on a fresh instance it sees the field's initial
        ' empty value.
        DisposeForDriver()
        browserName = strBrowser
        If strBrowser = "Chrome" Then
            Dim cservice As ChromeDriverService = ChromeDriverService.CreateDefaultService(strpath, "chromedriver.exe")
            Dim coption As ChromeOptions = New ChromeOptions()
            ' Keeps the driver service's console window hidden while the browser runs.
            cservice.HideCommandPromptWindow = True
            coption.Proxy = Nothing
            coption.AddExcludedArgument("ignore-certifcate-errors")
            coption.AddArguments("chrome.switches", "--disable-extensions")
            ' Makes Chrome save PDF links as files rather than show them in its built-in viewer.
            coption.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            coption.AddArgument("no-sandbox")
            ' Opens the window maximised, so layout-dependent element positions match a full-size
            ' window.
            coption.AddArgument("start-maximized")
            coption.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features=AutomationControlled")
            driver = New ChromeDriver(cservice, coption)

        ElseIf strBrowser = "FireFox" Then
            Dim fservice As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(strpath, "geckodriver.exe")
            Dim foption As FirefoxOptions
            foption = New FirefoxOptions()
            fservice.HideCommandPromptWindow = True
            fservice.HideCommandPromptWindow = True
            ' The third argument is the per-command timeout: 1000 seconds, about 16.7 minutes,
            ' before a stalled WebDriver call fails.
            driver = New FirefoxDriver(fservice, foption, TimeSpan.FromSeconds(1000))
        ElseIf strBrowser = "IE" Then
            Dim ieservice As InternetExplorerDriverService = InternetExplorerDriverService.CreateDefaultService(strpath, "IEDriverServer.exe")
            Dim ioption As InternetExplorerOptions = New InternetExplorerOptions()
            ' Lets the IE driver start even when the browser zoom is not 100 percent, which it
            ' would otherwise refuse.
            ioption.IgnoreZoomLevel = True
            ' Any unexpected alert or confirm dialog is accepted automatically instead of blocking
            ' the next command.
            ioption.UnhandledPromptBehavior = UnhandledPromptBehavior.Accept
            ' Skips the IE driver's check that Protected Mode is set alike for every security
            ' zone, so the session can start on machines where those settings differ.
            ioption.IntroduceInstabilityByIgnoringProtectedModeSettings = True
            ieservice.HideCommandPromptWindow = True
            driver = New InternetExplorerDriver(ieservice, ioption)
        ElseIf strBrowser = "Safari" Then
            Dim sservice As SafariDriverService = SafariDriverService.CreateDefaultService(strpath, "chromedriver.exe")
            Dim soption As SafariOptions = New SafariOptions()
            sservice.HideCommandPromptWindow = True
            driver = New SafariDriver(sservice, soption)
        ElseIf strBrowser = "Edge" Then
            Dim edgeservice = OpenQA.Selenium.Edge.EdgeDriverService.CreateDefaultService(strpath, "msedgedriver.exe")
            Dim edgeoption = New OpenQA.Selenium.Edge.EdgeOptions()
            edgeservice.HideCommandPromptWindow = True
            driver = New OpenQA.Selenium.Edge.EdgeDriver(edgeservice, edgeoption)
        End If
    End Sub

    ''' <summary>
    ''' Same browser choice as the one-argument constructor, but also points downloads at
    ''' downloadFilepath, which is created first if it does not exist.
    ''' </summary>
    Public Sub New(ByVal strBrowser As String, ByVal downloadFilepath As String)
        DisposeForDriver()
        browserName = strBrowser
        If Not Directory.Exists(downloadFilepath) Then
            Directory.CreateDirectory(downloadFilepath)
        End If
        ' Chrome-style download preferences: no save-as prompt, and the target folder. Chrome gets
        ' them as the nested "download" profile preference; IE and Safari get the same dictionary
        ' as an extra capability.
        Dim fp = New Dictionary(Of String, Object)()
        fp.Add("prompt_for_download", "false")
        fp.Add("default_directory", downloadFilepath)
        If strBrowser = "Chrome" Then
            Dim cservice As ChromeDriverService = ChromeDriverService.CreateDefaultService(strpath, "chromedriver.exe")
            Dim coption As ChromeOptions = New ChromeOptions()
            cservice.HideCommandPromptWindow = True
            coption.Proxy = Nothing
            coption.AddExcludedArgument("ignore-certifcate-errors")
            coption.AddArguments("chrome.switches", "--disable-extensions")
            coption.AddArgument("no-sandbox")
            coption.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            ' Nests fp under "download", producing download.prompt_for_download and
            ' download.default_directory in the Chrome profile.
            coption.AddUserProfilePreference("download", fp)
            coption.AddArgument("no-sandbox")
            coption.AddArgument("start-maximized")
            coption.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features=AutomationControlled")

            driver = New ChromeDriver(cservice, coption)
        ElseIf strBrowser = "FireFox" Then
            Dim fservice As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(strpath, "geckodriver.exe")
            Dim foption As FirefoxOptions = New FirefoxOptions()
            ' Firefox uses browser.download.dir only when folderList is 2; 0 means the desktop and
            ' 1 the default Downloads folder.
            foption.SetPreference("browser.download.dir", downloadFilepath)
            foption.SetPreference("browser.download.folderList", 2)
            ' Stops the download manager window from opening for each saved file.
            foption.SetPreference("browser.download.manager.showWhenStarting", False)
            foption.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/x-gzip")
            foption.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/zip")
            foption.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/pdf")
            ' Turns off Firefox's built-in PDF viewer so PDF links are treated as downloads.
            foption.SetPreference("pdfjs.disabled", True)
            ' Firefox is expected at this fixed install path; on a machine with another install
            ' location the session will not start.
            fservice.FirefoxBinaryPath = "C:\Program Files\Mozilla Firefox\firefox.exe"
            fservice.HideCommandPromptWindow = True
            ' Same 1000-second command timeout as in the one-argument constructor.
            driver = New FirefoxDriver(fservice, foption, TimeSpan.FromSeconds(1000))
        ElseIf strBrowser = "IE" Then
            Dim ieservice As InternetExplorerDriverService = InternetExplorerDriverService.CreateDefaultService(strpath, "InternetExplorerDriver.exe")
            Dim ioption As InternetExplorerOptions = New InternetExplorerOptions()
            ieservice.HideCommandPromptWindow = True
            ioption.AddAdditionalCapability("download", fp)
            driver = New InternetExplorerDriver(ieservice, ioption)
        ElseIf strBrowser = "Safari" Then
            Dim sservice As SafariDriverService = SafariDriverService.CreateDefaultService(strpath, "")
            Dim soption As SafariOptions = New SafariOptions()
            sservice.HideCommandPromptWindow = True
            soption.AddAdditionalCapability("download", fp)
            driver = New SafariDriver(sservice, soption)
        ElseIf strBrowser = "Edge" Then
            Dim edgeservice = OpenQA.Selenium.Edge.EdgeDriverService.CreateDefaultService(strpath, "msedgedriver.exe")
            Dim edgeoption = New OpenQA.Selenium.Edge.EdgeOptions()
            edgeservice.HideCommandPromptWindow = False
            ' Edge receives only the target folder as a capability, not the no-prompt flag given
            ' to the other browsers.
            edgeoption.AddAdditionalCapability("download.default_directory", downloadFilepath)
            driver = New OpenQA.Selenium.Edge.EdgeDriver(edgeservice, edgeoption)
        End If
    End Sub

    ''' <summary>
    ''' Forcibly ends the driver service processes for the current browser and quits the session. It
    ''' matches processes by name across the whole machine, so driver processes owned by other
    ''' instances or programs are ended too. Edge and Safari have no branch, so nothing happens for
    ''' them. Errors are swallowed, and it returns nothing useful.
    ''' </summary>
    Function DisposeForDriver()
        ' Lets cleanup continue past any failure, such as a process that has already exited or a
        ' driver that is Nothing.
        On Error Resume Next

        Dim driverProcessArray As Process()
        If browserName = "Chrome" Then
            driverProcessArray = Process.GetProcessesByName("chromedriver")
            Dim processcounter As Integer = driverProcessArray.Length
            ' Only the Chrome branch checks for at least one chromedriver process first, so Quit
            ' is skipped for Chrome when none was found.
            If processcounter > 0 Then
                ' Walks the array from the last entry down to index 0; with three processes it
                ' kills indexes 2, 1, then 0.
                Do While processcounter > 0
                    driverProcessArray(processcounter - 1).Kill()
                    processcounter = processcounter - 1
                Loop
                ' Quit runs after the service processes are already gone, so any error it raises
                ' is absorbed by Resume Next.
                driver.Quit()
            End If

        ElseIf browserName = "FireFox" Then
            driverProcessArray = Process.GetProcessesByName("geckodriver")
            Dim processcounter As Integer = driverProcessArray.Length
            Do While processcounter > 0
                driverProcessArray(processcounter - 1).Kill()
                processcounter = processcounter - 1
            Loop
            driver.Quit()
        ElseIf browserName = "IE" Then
            driverProcessArray = Process.GetProcessesByName("IEDriverServer")
            Dim processcounter As Integer = driverProcessArray.Length
            Do While processcounter > 0
                driverProcessArray(processcounter - 1).Kill()
                processcounter = processcounter - 1
            Loop
            driver.Quit()
        End If

    End Function
#End Region

#Region "Perform"

    ''' <summary>
    ''' Returns True if an XPath finds at least one element. When nothing matches, FindElement
    ''' throws, the assignment is skipped, elem stays Nothing and the result is False.
    ''' </summary>
    Public Function CheckForControlByXpath(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.XPath(ElementName))
        If Not elem Is Nothing Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' Finds by id and gives True only when the element's visible text is not empty, so a present
    ''' but empty element such as a blank input counts as False.
    ''' </summary>
    Public Function CheckForControlById(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Id(ElementName))
        If (elem.Text <> "") Then
            Return True
        Else
            Return False
        End If
    End Function
    ''' <summary>
    ''' FindElements returns an empty list rather than throwing, so no match gives 0.
    ''' </summary>
    Public Function CountForControlByXpath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.XPath(ElementName))
        Return elems.Count
    End Function
    ''' <summary>
    ''' Same presence test as CheckForControlByXpath, but with a CSS selector.
    ''' </summary>
    Public Function CheckForControl(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim elem As IWebElement = driver.FindElement(By.CssSelector(ElementName))
        If Not elem Is Nothing Then
            Return True
        Else
            Return False
        End If

    End Function

    ''' <summary>
    ''' Clicks every element matching the selector whose visible text equals Value2Check exactly,
    ''' not just the first. Nothing is assigned to the result, so it returns 0.
    ''' </summary>
    Public Function ClickElementFromMulti(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.CssSelector(ElementName))
        For Each elem In elems
            If elem.Text = Value2Check Then
                elem.Click()
            End If
        Next

    End Function
    ''' <summary>
    ''' Clicks the first element whose text contains Value2Check and whose href contains
    ''' checkInsideUrl, then stops; both tests are case-sensitive substring checks.
    ''' </summary>
    Public Function ClickElementFromMultiContainsWith(ByVal ElementName As String, ByVal Value2Check As String, ByVal checkInsideUrl As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        Dim ValueofURL As String
        elems = driver.FindElements(By.CssSelector(ElementName))
        For Each elem In elems

            ValueofURL = elem.GetAttribute("href")
            If elem.Text.Contains(Value2Check) Then
                If ValueofURL.Contains(checkInsideUrl) Then
                    elem.Click()
                    Exit Function
                End If
            End If
        Next

    End Function
    ''' <summary>
    ''' Clicks the first element whose text contains Value2Check, moves to the second browser window
    ''' or tab (handle index 1), then sends key input to the clicked element and stops.
    ''' </summary>
    Public Function ClickElementFromMultiContains(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        Dim ValueofURL As String
        elems = driver.FindElements(By.CssSelector(ElementName))
        For Each elem In elems

            If elem.Text.Contains(Value2Check) Then
                elem.Click()
                ' The click is expected to open a new tab or window; if there is only one handle,
                ' the index is out of range and the switch is skipped.
                SwitchToTab(1)
                elem.SendKeys("Ctrl+S")
                Exit Function

            End If
        Next

    End Function
    ''' <summary>
    ''' Returns the href of the first element whose text contains Value2Check, or Nothing when no
    ''' element matches.
    ''' </summary>
    Public Function getDownloadUrl(ByVal ElementName As String, ByVal Value2Check As String) As String
        On Error Resume Next

        Dim elems As IList(Of IWebElement)
        Dim _result As String

        elems = driver.FindElements(By.CssSelector(ElementName))
        For Each elem In elems

            If elem.Text.Contains(Value2Check) Then
                _result = elem.GetAttribute("href")
                Return _result

            End If
        Next

    End Function
    ''' <summary>
    ''' Clicks every XPath match except those whose text is exactly "logout" (lower case), so a
    ''' shared selector can cover a menu without ending the session.
    ''' </summary>
    Public Function PerformXPathOnMulti(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.XPath(ElementName))
        For Each elem In elems
            ' The test is case-sensitive, so an item reading "Logout" or "LOGOUT" is still
            ' clicked.
            If (elem.Text <> "logout") Then
                elem.Click()
            End If
        Next
    End Function
    ''' <summary>
    ''' Clicks the first XPath match; with no match the click fails on Nothing and the error is
    ''' swallowed.
    ''' </summary>
    Public Function PerformXPath(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.XPath(ElementName))

        elem.Click()
    End Function


    ''' <summary>
    ''' Clicks every XPath match whose text contains value2check, not only the first.
    ''' </summary>
    Public Function PerformXPathWithContentCheck(ByVal ElementName As String, ByVal value2check As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.XPath(ElementName))
        For Each elem In elems
            If Not elem Is Nothing Then
                If elem.Text.Contains(value2check) Then
                    elem.Click()

                End If
            End If
        Next
    End Function
    ''' <summary>
    ''' Types Value into the first XPath match without clearing what the field already holds.
    ''' </summary>
    Public Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.XPath(ElementName))

        elem.SendKeys(Value)
    End Function

    ''' <summary>
    ''' Types into every element with that id; usually there is one, but duplicate ids on a page
    ''' each get the text.
    ''' </summary>
    Public Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.Id(ElementName))
        For Each elem In elems
            elem.SendKeys(ElementValue)
        Next

        Return 0
    End Function

    ''' <summary>
    ''' Same as PerformsendKeysById but matches the name attribute, so every radio or input sharing
    ''' the name receives the keys.
    ''' </summary>
    Public Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.Name(ElementName))
        For Each elem In elems
            elem.SendKeys(ElementValue)
        Next
        Return 0
    End Function

    ''' <summary>
    ''' No error suppression here: a missing id raises NoSuchElementException to the caller. It
    ''' declares no return type and returns Nothing.
    ''' </summary>
    Public Function ClickById(ByVal id As String)
        driver.FindElement(By.Id(id)).Click()
    End Function

    ''' <summary>
    ''' Blocks until an element with the id is present and visible, polling until timeoutSeconds
    ''' runs out, then throws WebDriverTimeoutException to the caller.
    ''' </summary>
    Public Function WaitForElementById(ByVal elementId As String, ByVal timeoutSeconds As Integer)
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(timeoutSeconds))
        wait.Until(ExpectedConditions.ElementIsVisible(By.Id(elementId)))
    End Function
    ''' <summary>
    ''' Selects an option by zero-based position: 0 is the first option. An out-of-range index, a
    ''' missing element, or an element that is not a select is silently ignored.
    ''' </summary>
    Public Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Id(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByIndex(ElementValue)
    End Function

    Public Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Name(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByIndex(ElementValue)
    End Function
    ''' <summary>
    ''' Matches the option's value attribute, not its displayed text.
    ''' </summary>
    Public Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Id(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByValue(ElementValue)
    End Function

    Public Function PerformDropdownselectByValueByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Name(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByValue(ElementValue)
    End Function
    ''' <summary>
    ''' Matches the option's visible text exactly.
    ''' </summary>
    Public Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Id(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByText(ElementValue)
    End Function

    Public Function PerformDropdownselectByTextByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Name(ElementName))

        Dim tstValue As New SelectElement(elem)

        tstValue.SelectByText(ElementValue)
    End Function
    ''' <summary>
    ''' Tries the id attribute first and uses the name attribute only when no element has that id;
    ''' returns Nothing when neither matches, so callers must test for Nothing.
    ''' </summary>
    Public Function getListofElementsbyIdOrName(ByVal Element As String) As IList(Of IWebElement)
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.Id(Element))
        If elems.Count > 0 Then
            Return elems
        Else
            elems = driver.FindElements(By.Name(Element))
            If elems.Count > 0 Then
                Return elems
            Else
                Return Nothing
            End If
        End If

    End Function

    ''' <summary>
    ''' Sets a select element by text, value or index, chosen by typeToSet, which must be exactly
    ''' "Text", "Value" or "Index". Any other string selects nothing. It returns 0 whatever happens.
    ''' </summary>
    Public Function PerformDropdownUsingWebElement(ByVal wElement As IWebElement, ByVal Value2Set As String, ByVal typeToSet As String) As Integer
        On Error Resume Next
        Dim tstValue As New SelectElement(wElement)

        If Not IsNothing(tstValue) Then
            If typeToSet = "Text" Then
                tstValue.SelectByText(Value2Set)
            ElseIf typeToSet = "Value" Then
                tstValue.SelectByValue(Value2Set)
            ElseIf typeToSet = "Index" Then
                ' The index arrives as text, so "2" chooses the third option; a non-numeric string
                ' makes CInt fail and nothing is selected.
                tstValue.SelectByIndex(CInt(Value2Set))
            End If
        End If

        Return 0
    End Function


    ''' <summary>
    ''' Clicks the first element with the id; the radio in the name is only how it is used, the
    ''' click works on any element.
    ''' </summary>
    Public Function PerformRadioClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement = driver.FindElement(By.Id(ElementName))
        elem.Click()
        Return 0
    End Function

    ''' <summary>
    ''' Clicks only the first element with the name; in a radio group that is the first button, not
    ''' a chosen one.
    ''' </summary>
    Public Function PerformRadioClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement = driver.FindElement(By.Name(ElementName))
        elem.Click()
        Return 0
    End Function

    ''' <summary>
    ''' Uses Submit, not Click, which submits the form that contains the element instead of firing
    ''' the button's own click handler.
    ''' </summary>
    Public Function PerformButtonClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement = driver.FindElement(By.Id(ElementName))
        elem.Submit()

        Return 0
    End Function

    ''' <summary>
    ''' Clicks the element whose id is btnSubmit, whatever path is passed in ElementName.
    ''' </summary>
    Public Function PerformButtonClickByXpath(ByVal ElementName As String) As Integer
        On Error Resume Next
        driver.FindElement(By.XPath(".//*[@id = 'btnSubmit']")).Click()
        Return 0
    End Function


    ''' <summary>
    ''' Submits the enclosing form of the first element with the name.
    ''' </summary>
    Public Function PerformButtonClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement = driver.FindElement(By.Name(ElementName))
        elem.Submit()
        Return 0
    End Function

    ''' <summary>
    ''' Loads the URL and waits in the usual WebDriver way for the page load; a navigation failure
    ''' or timeout is swallowed and 0 is returned.
    ''' </summary>
    Public Function Navigate(ByVal Url As String) As Integer
        On Error Resume Next
        driver.Navigate().GoToUrl(Url)
        Return 0

    End Function

    ''' <summary>
    ''' Reports the current page URL, or "" when the session looks gone. This doubles as a liveness
    ''' check: an empty result means the browser, its driver process or the session has ended.
    ''' Safari and unknown names always give "".
    ''' </summary>
    Public Function Url() As String
        Dim chromeProcessArray As Process()
        Dim chromedriverProcessArray As Process()
        Dim firefoxProcessArray As Process()
        Dim geckodriverProcessArray As Process()
        Dim iexplorerProcessArray As Process()
        Dim iedriverProcessArray As Process()
        Dim edgeProcessArray As Process()
        Dim edgedriverProcessArray As Process()
        Try
            If browserName = "Chrome" Then
                chromeProcessArray = Process.GetProcessesByName("chrome")
                chromedriverProcessArray = Process.GetProcessesByName("chromedriver")
                ' A null session id means the session has already been quit, so cleanup runs and
                ' "" is returned before the driver is asked for anything.
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ("")
                End If
                ' If the browser process itself is gone the session is also cleaned up; if only
                ' the driver process is gone, "" is returned without cleanup.
                If (chromeProcessArray.Length = 0) Then
                    DisposeForDriver()
                    Return ("")
                ElseIf (chromedriverProcessArray.Length = 0) Then
                    Return ("")
                Else
                    ' Reached only when both the browser and its driver process are running and
                    ' the session is active.
                    Return (driver.Url)
                End If

            ElseIf browserName = "FireFox" Then
                firefoxProcessArray = Process.GetProcessesByName("firefox")
                geckodriverProcessArray = Process.GetProcessesByName("geckodriver")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ("")
                End If
                If (firefoxProcessArray.Length = 0) Then
                    DisposeForDriver()
                    Return ("")
                ElseIf (geckodriverProcessArray.Length = 0) Then
                    Return ("")
                Else
                    Return (driver.Url)
                End If

            ElseIf browserName = "IE" Then
                iexplorerProcessArray = Process.GetProcessesByName("iexplore")
                iedriverProcessArray = Process.GetProcessesByName("IEDriverServer")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ("")
                End If
                If (iexplorerProcessArray.Length = 0) Then
                    DisposeForDriver()
                    Return ("")
                ElseIf (iedriverProcessArray.Length = 0) Then
                    Return ("")
                Else
                    Return (driver.Url)
                End If
            ElseIf browserName = "Edge" Then
                edgeProcessArray = Process.GetProcessesByName("msedge")
                edgedriverProcessArray = Process.GetProcessesByName("msedgedriver")
                If driver.SessionId Is Nothing Then
                    DisposeForDriver()
                    Return ("")
                End If
                If (edgeProcessArray.Length = 0) Then
                    DisposeForDriver()
                    Return ("")
                ElseIf (edgedriverProcessArray.Length = 0) Then
                    Return ("")
                Else
                    Return (driver.Url)
                End If


            End If

            Return ("")
        Catch Ex As Exception
            DisposeForDriver()
            Return ("")
        End Try
    End Function
    ''' <summary>
    ''' Runs JavaScript in the current page through the driver's script executor; the script's
    ''' return value is discarded and 0 is returned even if the script fails.
    ''' </summary>
    Public Function PerformScript(ByVal Script As String) As Integer
        On Error Resume Next
        Dim js As IJavaScriptExecutor
        js = driver
        js.ExecuteScript(Script)

        Return 0

    End Function

    ''' <summary>
    ''' Returns True when the session id is Nothing, meaning the session has ended, and False while
    ''' it is active.
    ''' </summary>
    Public Function sessionchecker() As Boolean
        Dim bstatus As Boolean
        If driver.SessionId Is Nothing Then
            bstatus = True
        End If
        Return bstatus
    End Function
    ''' <summary>
    ''' Kills every browser process with the matching name on the machine, including windows the
    ''' automation did not open; it does not stop the driver service process. Edge and Safari have
    ''' no branch.
    ''' </summary>
    Public Sub QuitForDriver()
        If browserName = "Chrome" Then
            For Each p In System.Diagnostics.Process.GetProcessesByName("chrome")
                p.Kill()
            Next
        ElseIf browserName = "FireFox" Then
            For Each p In System.Diagnostics.Process.GetProcessesByName("firefox")
                p.Kill()
            Next
        ElseIf browserName = "IE" Then
            For Each p In System.Diagnostics.Process.GetProcessesByName("iexplore")
                p.Kill()
            Next
        End If
    End Sub
    ''' <summary>
    ''' Clicks the element with the id, then presses End, Enter and Enter as operating-system
    ''' keystrokes to whatever window has focus, pausing 1, 2 and 1.5 seconds. The browser must stay
    ''' in the foreground for the keys to reach it. Nothing runs when the session has ended; every
    ''' path returns 0.
    ''' </summary>
    Public Function SelectAndSendEnterkey(ByVal ElementID As String) As Integer
        On Error Resume Next
        Dim wElement As IWebElement
        ' sessionchecker returns True for an ended session, so Not sessionchecker() means the
        ' session is still live.
        If Not sessionchecker() Then
            wElement = driver.FindElement(By.Id(ElementID))
            If wElement Is Nothing Then
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
                Exit Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
            Else
                wElement.Click()
                Threading.Thread.Sleep(1000)
                ' Windows Forms SendKeys goes through the OS input queue, not through WebDriver,
                ' so it also reaches native dialogs that WebDriver cannot drive.
                System.Windows.Forms.SendKeys.SendWait("{END}")
                Threading.Thread.Sleep(2000)
                System.Windows.Forms.SendKeys.SendWait("{ENTER}")
                Threading.Thread.Sleep(1500)
                System.Windows.Forms.SendKeys.SendWait("{ENTER}")
                Return 0
            End If


        Else
#Disable Warning BC42105 ' Function doesn't return a value on all code paths
            Exit Function
#Enable Warning BC42105 ' Function doesn't return a value on all code paths
        End If


    End Function

    ''' <summary>
    ''' Clicks the second element carrying the CSS class (index 1); with fewer than two such
    ''' elements the click is skipped.
    ''' </summary>
    Public Function ClickOnCssClassMul_Link(ByVal CssClass As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElementsByClassName(CssClass)(1)

        elem.Click()

        Return 0
    End Function
    ''' <summary>
    ''' Clicks the first element carrying the CSS class.
    ''' </summary>
    Public Function ClickOnCssClassLink(ByVal CssClass As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElementByClassName(CssClass)
        elem.Click()

        Return 0
    End Function
    ''' <summary>
    ''' Despite the parameter name, the argument is a CSS selector; the first match is clicked.
    ''' </summary>
    Public Function PerformLinkByCssSelector(ByVal Url As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(
                By.CssSelector(Url))
        elem.Click()

        Return 0
    End Function

    ''' <summary>
    ''' Switches to a window by zero-based position in WindowHandles: 0 is the first window opened,
    ''' 1 the next. An index past the end is ignored and 0 is still returned.
    ''' </summary>
    Public Function SwitchToTab(ByVal tab As Integer) As Integer
        On Error Resume Next
        Dim handle As String
        handle = driver.WindowHandles(tab).ToString()

        driver.SwitchTo().Window(handle)

        Return 0
    End Function
#End Region

#Region "Compare"


#Region "GetStringFromDocument"

    ''' <summary>
    ''' Returns the elements matching the XPath; the result is typed as List, while FindElements
    ''' yields an IList.
    ''' </summary>
    Public Function GetHtmlDocumentByxPath(ByVal Element As String) As List(Of IWebElement)
        On Error Resume Next

        Dim elemList As IList(Of IWebElement)
        elemList = driver.FindElements(By.XPath(Element))
        Return elemList
    End Function

    ''' <summary>
    ''' Returns the inner HTML of the given element as a string, or Nothing when the element is
    ''' Nothing.
    ''' </summary>
    Public Function GetHtmlDocumentFromMulti(ByVal WELEMENT As IWebElement) As String
        On Error Resume Next

        If Not WELEMENT Is Nothing Then
            Dim _result As String = WELEMENT.GetAttribute("innerHTML")
            Return _result
        End If
        Return Nothing
    End Function

    ''' <summary>
    ''' Returns the elements with the tag only when there are at least two; a single match gives
    ''' Nothing, just like no match.
    ''' </summary>
    Public Function GetHtmlDocuments(ByVal Element As String) As IList(Of IWebElement)
        On Error Resume Next
        Dim elems As IList(Of IWebElement)
        elems = driver.FindElements(By.TagName(Element))
        If elems.Count > 1 Then
            Return elems
        Else

            Return Nothing

        End If
    End Function

    ''' <summary>
    ''' True only when the first element with the tag has visible text that is not empty.
    ''' </summary>
    Public Function CheckForControlByTagName(ByVal Element As String) As Boolean
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.TagName(Element))
        If elem.Text <> "" Then
            Return True
        Else
            Return False
        End If
    End Function

    ''' <summary>
    ''' Searches each container in turn and returns how many XPath matches the first container with
    ''' any matches has; the rest are not looked at. Returns 0 when none match. A relative path such
    ''' as ".//li" keeps the search inside each container; a path starting with // searches the
    ''' whole page.
    ''' </summary>
    Public Function GetCountofPages(ByVal listofWebElement2Search As IList(Of IWebElement), ByVal xpathstring As String) As Integer
        Dim selelem As IList(Of IWebElement)
        For Each Element In listofWebElement2Search
            selelem = Element.FindElements(By.XPath(xpathstring))
            If Not selelem Is Nothing Then
                If selelem.Count > 0 Then
                    Return selelem.Count
                End If
            End If
        Next
        Return 0
    End Function
    ''' <summary>
    ''' Same search as GetCountofPages, but returns the matching elements themselves, or Nothing
    ''' when no container has a match.
    ''' </summary>
    Public Function GetPaginationItems(ByVal listofelements As IList(Of IWebElement), ByVal xpathString As String) As IList(Of IWebElement)
        Dim selelem As IList(Of IWebElement)
        For Each Element In listofelements
            selelem = Element.FindElements(By.XPath(xpathString))
            If Not selelem Is Nothing Then
                If selelem.Count > 0 Then

                    Return selelem
                End If
            End If
        Next
        Return Nothing
    End Function

    ''' <summary>
    ''' Counts XPath matches; same result as CountForControlByXpath.
    ''' </summary>
    Public Function GetCountByxPath(ByVal Element As String) As Integer
        On Error Resume Next
        Dim elemList As IList(Of IWebElement)
        elemList = driver.FindElements(By.XPath(Element))
        Return elemList.Count
    End Function

    ''' <summary>
    ''' By.ClassName takes one class name; the first element with that class is clicked.
    ''' </summary>
    Public Sub PerformClickByCssClass(ByVal Element As String)
        On Error Resume Next
        Dim selelem As IWebElement
        selelem = driver.FindElement(By.ClassName(Element))
        selelem.Click()

    End Sub

    ''' <summary>
    ''' True when the page source contains the fixed no-records message; otherwise nothing is
    ''' assigned and False is returned.
    ''' </summary>
    Public Function PageSource() As Boolean
        If driver.PageSource.Contains("No e-Filing records found.") Then

            Return True

        End If
    End Function

    ''' <summary>
    ''' True when the page source contains the invalid-login message, so a caller can detect a
    ''' failed sign-in after submitting.
    ''' </summary>
    Public Function PageSource_OutStanding() As Boolean
        If driver.PageSource.Contains("User ID or Password is invalid.") Then

            Return True

        End If
    End Function

    ''' <summary>
    ''' True only when the page source contains this exact sentence, including the double space and
    ''' the masked digits.
    ''' </summary>
    Public Function AadhaarLinked() As Boolean
        If driver.PageSource.Contains("Your PAN is linked to Aadhaar Number  XXXX XXXX") Then

            Return True

        End If
    End Function

    ''' <summary>
    ''' Returns the text of the third XPath match only when there are exactly three matches; with 2
    ''' or 4 matches, or none, it returns Nothing.
    ''' </summary>
    Public Function getInnerText(ByVal elementName As String) As String
        On Error Resume Next
        Dim retStr As String
        Dim htmlelem As IList(Of IWebElement)
        htmlelem = driver.FindElements(By.XPath(elementName))
        If htmlelem.Count = 3 Then
            retStr = htmlelem(2).Text

        Else

        End If
        Return retStr
    End Function

    ''' <summary>
    ''' Sends a Tab key to the element, moving focus away from it, which fires blur and change
    ''' handlers on fields that check input when focus leaves.
    ''' </summary>
    Public Sub TabKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim htmlelem As IWebElement
        htmlelem = driver.FindElement(By.XPath(elementName))
        htmlelem.SendKeys(Keys.Tab)
    End Sub

    ''' <summary>
    ''' Returns the text of the first strong element on the page, whatever Body holds; it throws if
    ''' the page has no strong element.
    ''' </summary>
    Public Function GetContent(ByVal Body As String)
        Dim mainPageString As String = driver.FindElementByTagName("strong").Text
        Return mainPageString
    End Function

    ''' <summary>
    ''' No error suppression: a missing element raises NoSuchElementException; the element is looked
    ''' up twice and only the second lookup's text is returned.
    ''' </summary>
    Public Function GetStringbyPath(ByVal xpathstring As String) As String
        Dim elem As IWebElement
        elem = driver.FindElement(By.XPath(xpathstring))
        Dim ret As String = driver.FindElement(By.XPath(xpathstring)).Text
        Return ret
    End Function

    ''' <summary>
    ''' Clicks the first XPath match; same behaviour as PerformXPath, but returns 0 explicitly.
    ''' </summary>
    Public Function ClickByXpath(ByVal path As String) As Integer
        On Error Resume Next
        driver.FindElement(By.XPath(path)).Click()
        Return 0
    End Function

    ''' <summary>
    ''' True when either of the two status phrases appears; both are checked against separately
    ''' fetched page sources, since Or does not short-circuit.
    ''' </summary>
    Public Function DemandStatus() As Boolean
        If driver.PageSource.Contains("No Pending Actions Found") Or driver.PageSource.Contains("You have ITR(s) pending for verification") Then

            Return True

        Else

        End If
    End Function
    ''' <summary>
    ''' True when the page shows the bank-account prevalidation prompt; otherwise False.
    ''' </summary>
    Public Function PrevalidateBankAccount() As Boolean
        If driver.PageSource.Contains("Prevalidate your Bank Account") Then

            Return True
        Else

        End If
    End Function
    ''' <summary>
    ''' Walks list items 1 to 34 of a fixed list under the container with id DocumentTypesSub_chosen
    ''' and clicks each whose text equals Value2Check exactly. Items that do not exist are skipped
    ''' through the suppressed errors. ElementName is not used in the lookup.
    ''' </summary>
    Public Function clickinnerelement(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next

        Dim counter As Short
        counter = 1
        Dim strCheck As String
        ' XPath positions start at 1, so the loop covers li[1] through li[34]; options past the
        ' 34th are never reached.
        Do While counter <= 34

            strCheck = driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li" & "[" & counter.ToString & "]")).Text

            If (strCheck = Value2Check) Then
                driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li" & "[" & counter.ToString & "]")).Click()
            End If
            counter = counter + 1
        Loop
        Return 0
    End Function
    ''' <summary>
    ''' Same as clickinnerelement, but over items 1 to 36 under the container with id
    ''' DocumentSubs_chosen.
    ''' </summary>
    Public Function clickinnerelement2(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next

        Dim counter As Short
        counter = 1
        Dim strCheck As String
        Do While counter <= 36

            strCheck = driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li" & "[" & counter.ToString & "]")).Text

            If (strCheck = Value2Check) Then

                driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li" & "[" & counter.ToString & "]")).Click()
            End If
            counter = counter + 1
        Loop
        Return 0
    End Function
    ''' <summary>
    ''' Replaces a field's content: clears it, focuses it with a click, then types strAmt, so the
    ''' field holds only the new value.
    ''' </summary>
    Public Function Checkamount(ByVal ElementName As String, ByVal strAmt As String) As Integer
        On Error Resume Next
        Dim elem As IWebElement
        elem = driver.FindElement(By.Name(ElementName))
        elem.Clear()
        elem.Click()
        elem.SendKeys(strAmt)
        Return 0
    End Function

    ''' <summary>
    ''' No error suppression: a missing name raises NoSuchElementException to the caller.
    ''' </summary>
    Public Function Clickamount(ByVal ElementName As String) As Integer

        Dim elem As IWebElement
        elem = driver.FindElement(By.Name(ElementName))
        elem.Click()
        Return 0
    End Function
    ''' <summary>
    ''' Returns True only when the whole page source equals this exact message text; any other
    ''' content gives False.
    ''' </summary>
    Public Function DriverClose() As Boolean
        DriverClose = False
        If (driver.PageSource = "Function evaluation disabled because a previous function evaluation timed out. You must continue execution to reenable function evaluation.") Then
            DriverClose = True
            Exit Function
        End If
    End Function
#End Region

#End Region

End Class
