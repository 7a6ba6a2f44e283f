' Wraps one Selenium RemoteWebDriver so the rest of the program can drive Chrome, Firefox,
' Internet Explorer, Safari or Edge by picking a browser name. One of two constructors starts the
' driver executable from the application's startup folder and sets browser options; the second
' constructor also sets a download folder. The constructor stores the driver and the browser name
' in two fields that every other method reads. Most element helpers find elements by id, name, CSS
' selector, XPath, class or tag and hide errors with On Error Resume Next, reporting problems by
' setting the shared blnNothing flag. Url checks which browser and driver processes are running
' before it reads the address, while DisposeForDriver and QuitForDriver end work by killing
' processes by name.
Imports OpenQA.Selenium.Safari
Imports System.IO
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.IE
Imports OpenQA.Selenium.Remote
Imports OpenQA.Selenium.Support
Imports OpenQA.Selenium.Support.UI
Imports OpenQA.Selenium.Edge

''' <summary>
''' Callers must pass exactly "Chrome", "FireFox", "IE", "Safari" or "Edge". Any other string leaves
''' driver as Nothing, so each later call that uses it fails: silently under On Error Resume Next,
''' or with an exception where there is no handler.
''' </summary>
Public Class DriverforAutomation
    ''' <summary>
    ''' The single driver instance shared by every method. It stays Nothing until a constructor
    ''' branch matches the browser name.
    ''' </summary>
    Dim driver As RemoteWebDriver = Nothing
    ''' <summary>
    ''' Selects the branch in DisposeForDriver, Url and QuitForDriver. The comparison is
    ''' case-sensitive, so Firefox must be spelled "FireFox".
    ''' </summary>
    Dim browserName As String = ""

    Public Sub New(ByVal strBrowser As String)
        ' browserName is still "" at this point, so none of DisposeForDriver's branches match and
        ' the call does nothing for a new instance.
        DisposeForDriver()
        browserName = strBrowser
        If strBrowser = "Chrome" Then
            ' The service looks for chromedriver.exe in Application.StartupPath, so that file has
            ' to sit next to the application's executable.
            Dim driverService As ChromeDriverService = ChromeDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim ChromeHelper As ChromeOptions = New ChromeOptions
            ' Stops the driver's console window from appearing while the service runs.
            driverService.HideCommandPromptWindow = True
            ChromeHelper.Proxy = Nothing
            ChromeHelper.AddExcludedArgument("ignore-certifcate-errors")
            ChromeHelper.AddArguments("chrome.switches", "--disable-extensions")
            ' Makes Chrome download PDF files instead of opening them in its built-in viewer.
            ChromeHelper.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            ChromeHelper.AddArgument("start-maximized")
            ChromeHelper.AddArgument("no-sandbox")
            ChromeHelper.AddAdditionalCapability("useAutomationExtension", False)
            ChromeHelper.AddExcludedArgument("enable-automation")
            ChromeHelper.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")
            ' TimeSpan(0, 0, 100) is hours, minutes, seconds, so each driver command may take up
            ' to 100 seconds before it times out.
            driver = New ChromeDriver(driverService, ChromeHelper, New TimeSpan(0, 0, 100))

        ElseIf strBrowser = "FireFox" Then
            Dim driverService As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(Application.StartupPath, "geckodriver.exe")
            Dim options As FirefoxOptions = New FirefoxOptions

            driverService.HideCommandPromptWindow = True

            driverService.HideCommandPromptWindow = True

            ' Firefox starts with default options and a 1000-second command timeout.
            driver = New FirefoxDriver(driverService, options, (TimeSpan.FromSeconds(1000)))

        ElseIf strBrowser = "IE" Then
            Dim driverService As InternetExplorerDriverService
            driverService = InternetExplorerDriverService.CreateDefaultService(Application.StartupPath, "IEDriverServer.exe")
            Dim BrowserHelper As InternetExplorerOptions = New InternetExplorerOptions
            ' These three settings let the IE driver start even when the browser zoom and the
            ' security-zone settings are not in their usual required state. Alerts that appear
            ' unexpectedly are accepted automatically.
            BrowserHelper.IgnoreZoomLevel = True
            BrowserHelper.UnexpectedAlertBehavior = InternetExplorerUnexpectedAlertBehavior.Accept
            BrowserHelper.IntroduceInstabilityByIgnoringProtectedModeSettings = True
            driverService.HideCommandPromptWindow = True

            driver = New InternetExplorerDriver(driverService, BrowserHelper)

        ElseIf strBrowser = "Safari" Then
            Dim driverService As SafariDriverService
            driverService = SafariDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim BrowserHelper As SafariOptions = New SafariOptions
            driverService.HideCommandPromptWindow = True
            driver = New SafariDriver(driverService, BrowserHelper)

        ElseIf strBrowser = "Edge" Then
            Dim driverService As EdgeDriverService
            Dim BrowserHelper As EdgeOptions = New EdgeOptions
            ' Edge's driver executable is also taken from the startup folder, under the name given
            ' here.
            driverService = EdgeDriverService.CreateDefaultService(Application.StartupPath, "msedgedriver.exe")
            driverService.HideCommandPromptWindow = True
            driver = New EdgeDriver(driverService, BrowserHelper)
        End If

    End Sub
    ''' <summary>
    ''' Clicks the element with the given id, then sends End, Enter and Enter as operating-system
    ''' keystrokes through My.Computer.Keyboard. These reach whichever window has focus, not the
    ''' element itself. The sleeps, 1000 ms, 2000 ms and 1500 ms, give the page time to react
    ''' between keys. The Integer result is 0 on every path.
    ''' </summary>
    Public Function SelectAndSendEnterkey(ByVal ElementID As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement

        If sessionchecker() = False Then
            ctrlDiv = driver.FindElement(By.Id(ElementID))
            ' FindElement throws when nothing matches. On Error Resume Next skips that failed
            ' assignment and leaves ctrlDiv as Nothing, which is how this check detects a missing
            ' element.
            If ctrlDiv Is Nothing Then
                ' Reports the missing element through blnChromeNothing, a different flag from the
                ' blnNothing that the other methods set.
                blnChromeNothing = True
                Exit Function
            End If

            ctrlDiv.Click()
            System.Threading.Thread.Sleep(1000)
            My.Computer.Keyboard.SendKeys("{END}")
            System.Threading.Thread.Sleep(2000)
            My.Computer.Keyboard.SendKeys("{ENTER}")
            System.Threading.Thread.Sleep(1500)
            My.Computer.Keyboard.SendKeys("{ENTER}")
            SelectAndSendEnterkey = 0
        Else
        End If

    End Function
    ''' <summary>
    ''' Works like the first constructor but also sets a download folder for each browser. Chrome
    ''' here gets no explicit command timeout, so the library default applies.
    ''' </summary>
    Public Sub New(ByVal strBrowser As String, downloadFilepath As String)
        DisposeForDriver()
        browserName = strBrowser
        ' Creates the download folder, including any missing parent folders, so that browsers are
        ' never pointed at a path that does not exist.
        If Not Directory.Exists(downloadFilepath) Then
            Directory.CreateDirectory(downloadFilepath)
        End If
        ' This dictionary is added under Chrome's "download" preference, which makes its keys
        ' download.prompt_for_download and download.default_directory. The prompt value is the
        ' string "false", not a Boolean.
        Dim preferences As New Dictionary(Of String, Object)()
        preferences.Add("prompt_for_download", "false")
        preferences.Add("default_directory", downloadFilepath)

        If strBrowser = "Chrome" Then
            Dim driverService As ChromeDriverService = ChromeDriverService.CreateDefaultService(Application.StartupPath, "chromedriver.exe")
            Dim ChromeHelper As ChromeOptions = New ChromeOptions
            driverService.HideCommandPromptWindow = True
            ChromeHelper.Proxy = Nothing
            ChromeHelper.AddExcludedArgument("ignore-certifcate-errors")
            ChromeHelper.AddArguments("chrome.switches", "--disable-extensions")
            ChromeHelper.AddArgument("no-sandbox")
            ChromeHelper.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            ChromeHelper.AddArgument("start-maximized")
            ' Puts the download dictionary from above into the Chrome profile so files are saved
            ' to downloadFilepath.
            ChromeHelper.AddUserProfilePreference("download", preferences)
            ChromeHelper.AddArgument("no-sandbox")
            ChromeHelper.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")
            driver = New ChromeDriver(driverService, ChromeHelper)
        ElseIf strBrowser = "FireFox" Then
            Dim driverService As FirefoxDriverService = FirefoxDriverService.CreateDefaultService(Application.StartupPath, "geckodriver.exe")
            Dim options As FirefoxOptions = New FirefoxOptions
            ' Firefox receives the folder through its own preference names rather than through the
            ' dictionary used for Chrome.
            options.SetPreference("browser.download.dir", downloadFilepath)
            options.SetPreference("browser.download.folderList", 2)
            options.SetPreference("browser.download.manager.showWhenStarting", False)
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/x-gzip")
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/zip")
            options.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/pdf")
            ' Turns off Firefox's built-in PDF viewer so PDF links are not rendered in the
            ' browser.
            options.SetPreference("pdfjs.disabled", True)
            ' Firefox must be installed at this fixed path for this constructor to start it.
            driverService.FirefoxBinaryPath = "C:\Program Files\Mozilla Firefox\firefox.exe"
            driverService.HideCommandPromptWindow = True
            driver = New FirefoxDriver(driverService, options, (TimeSpan.FromSeconds(1000)))

        ElseIf strBrowser = "IE" Then
            Dim driverService As InternetExplorerDriverService
            ' This constructor looks for the IE driver under this file name in the startup folder.
            driverService = InternetExplorerDriverService.CreateDefaultService(Application.StartupPath, "InternetExplorerDriver.exe")
            Dim BrowserHelper As InternetExplorerOptions = New InternetExplorerOptions
            driverService.HideCommandPromptWindow = True
            BrowserHelper.AddAdditionalCapability("download", preferences)

            driver = New InternetExplorerDriver(driverService, BrowserHelper)

        ElseIf strBrowser = "Safari" Then
            Dim driverService As SafariDriverService
            Dim BrowserHelper As SafariOptions = New SafariOptions
            driverService = SafariDriverService.CreateDefaultService(Application.StartupPath, "")
            driverService.HideCommandPromptWindow = True
            BrowserHelper.AddAdditionalCapability("download", preferences)
            driver = New SafariDriver(driverService, BrowserHelper)

        ElseIf strBrowser = "Edge" Then
            Dim driverService As EdgeDriverService
            Dim BrowserHelper As EdgeOptions = New EdgeOptions
            driverService = EdgeDriverService.CreateDefaultService(Application.StartupPath, "msedgedriver.exe")

            driverService.HideCommandPromptWindow = True
            ' Edge receives the download folder as a single additional capability, not as the
            ' nested dictionary.
            BrowserHelper.AddAdditionalCapability("download.default_directory", downloadFilepath)
            driver = New EdgeDriver(driverService, BrowserHelper)
        End If
    End Sub
    ''' <summary>
    ''' Returns the text of the first element matching the XPath, or "" when none match.
    ''' FindElements returns an empty list instead of throwing when nothing matches. Any other
    ''' exception, such as a malformed XPath or a lost session, sets blnNothing and also returns "".
    ''' </summary>
    Function getInnerTextbyXpath(elementName As String) As String
        Dim str As String = ""
        Try
            Dim elements As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))
            If elements.Count > 0 Then
                getInnerTextbyXpath = elements(0).Text
                Exit Function
            End If
            getInnerTextbyXpath = str
            Exit Function
        Catch ex As Exception
            blnNothing = True
            getInnerTextbyXpath = str
            Exit Function
        End Try

    End Function
    ''' <summary>
    ''' Deletes every folder whose name starts with scoped_dir anywhere under the current user's
    ''' temp path. Each folder is deleted inside its own Try, so a locked folder is skipped and the
    ''' loop moves on. If the search itself fails, for example on an inaccessible subfolder, the
    ''' outer Catch ends the method with nothing deleted.
    ''' </summary>
    Private Sub DeleteScopeDirectory()
        Try

            ' Get the temp directory path of the current user
            Dim tempDirectoryPath As String = System.IO.Path.GetTempPath()

            ' Search for directories whose names start with "scoped_dir"
            Dim scopedDirs As String() = System.IO.Directory.GetDirectories(tempDirectoryPath, "scoped_dir*", System.IO.SearchOption.AllDirectories)

            ' Delete the found scoped directories if any
            For Each dirPath As String In scopedDirs
                Try
                    ' True deletes the folder together with all its files and subfolders.
                    System.IO.Directory.Delete(dirPath, True)
                Catch ex As Exception
                    ' Handle any exceptions that occur during deletion
                    Dim msg As String = ex.Message
                End Try
            Next
        Catch ex As Exception
            Dim msg As String = ex.Message
        End Try
    End Sub
    ''' <summary>
    ''' Kills every process on the machine that has the driver executable's name, not only the one
    ''' this instance started, and then calls driver.Quit. Chrome calls Quit only when at least one
    ''' chromedriver process was found, and it always clears the scoped_dir folders. Safari has no
    ''' branch. Declared without a return type, this Function returns Nothing as Object.
    ''' </summary>
    Function DisposeForDriver()
        If browserName = "Chrome" Then
            Dim killkr As Process() = Process.GetProcessesByName("chromedriver")
            Dim intCount As Integer = killkr.Length
            If intCount > 0 Then
                While intCount > 0
                    ' Walks the array from the last index down. With three processes found, it
                    ' kills indexes 2, 1 and 0.
                    killkr(intCount - 1).Kill()
                    intCount = intCount - 1
                End While

                ' There is no error handler in this method, so an exception from Kill or Quit
                ' propagates to the caller.
                driver.Quit()
            End If

            DeleteScopeDirectory()

        ElseIf browserName = "FireFox" Then
            Dim killkr As Process() = Process.GetProcessesByName("geckodriver")
            Dim intCount As Integer = killkr.Length

            While intCount > 0
                killkr(intCount - 1).Kill()
                intCount = intCount - 1
            End While

            driver.Quit()
        ElseIf browserName = "IE" Then
            Dim killkr As Process() = Process.GetProcessesByName("IEDriverServer")
            Dim intCount As Integer = killkr.Length
            While intCount > 0
                killkr(intCount - 1).Kill()
                intCount = intCount - 1
            End While

            driver.Quit()
        ElseIf browserName = "Edge" Then
            Dim killkr As Process() = Process.GetProcessesByName("msedgedriver")
            Dim intCount As Integer = killkr.Length
            While intCount > 0
                killkr(intCount - 1).Kill()
                intCount = intCount - 1
            End While

            driver.Quit()

        End If
    End Function

    ''' <summary>
    ''' Returns True when the CSS selector matches an element. When FindElement throws, the skipped
    ''' assignment leaves ctrlDiv as Nothing, and the method returns False.
    ''' </summary>
    Function CheckForControl(ByVal ElementName As String) As Boolean
        On Error Resume Next
        Dim ctrlDiv As IWebElement

        ctrlDiv = driver.FindElement(By.CssSelector(ElementName))

        If ctrlDiv Is Nothing Then
            Return False
        Else
            Return True
        End If

    End Function

    ''' <summary>
    ''' Clicks every element whose text equals Value2Check exactly. It does not stop after the first
    ''' match.
    ''' </summary>
    Function ClickElementFromMulti(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim collectionX As IList(Of IWebElement)
        collectionX = driver.FindElements(By.CssSelector(ElementName))

        For Each element2 As IWebElement In collectionX
            If element2.Text = Value2Check Then
                element2.Click()
            End If
        Next

    End Function
    ''' <summary>
    ''' Clicks only the first element whose visible text contains Value2Check and whose href
    ''' attribute contains checkInsideUrl, then stops.
    ''' </summary>
    Function ClickElementFromMultiContainsWith(ByVal ElementName As String, ByVal Value2Check As String, ByVal checkInsideUrl As String) As Integer
        On Error Resume Next
        Dim collectionX As IList(Of IWebElement)
        collectionX = driver.FindElements(By.CssSelector(ElementName))
        For Each element2 As IWebElement In collectionX
            Dim strURL As String = element2.GetAttribute("href")
            If element2.Text.Contains(Value2Check) Then
                If strURL.Contains(checkInsideUrl) Then
                    element2.Click()
                    Exit Function
                End If


            End If
        Next

    End Function
    ''' <summary>
    ''' After clicking the first element whose text contains Value2Check, switches to window handle
    ''' index 1, the second open tab, through SwitchToTab.
    ''' </summary>
    Function ClickElementFromMultiContains(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim collectionX As IList(Of IWebElement)
        collectionX = driver.FindElements(By.CssSelector(ElementName))
        For Each element2 As IWebElement In collectionX
            If element2.Text.Contains(Value2Check) Then
                element2.Click()
                SwitchToTab(1)
                element2.SendKeys("Ctrl+S")
                Exit Function
            End If
        Next

    End Function

    ''' <summary>
    ''' The XPath helpers below act on the first match only. Errors are skipped and the method
    ''' returns 0.
    ''' </summary>
    Function PerformXPath(ByVal ElementName As String) As Integer
        On Error Resume Next

        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.XPath(ElementName))
        ctrlDiv.Click()

    End Function
    Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        On Error Resume Next

        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.XPath(ElementName))
        ctrlDiv.SendKeys(Value)

    End Function
    ''' <summary>
    ''' Types ElementValue into every element carrying that id. When nothing matches, the list is
    ''' empty and no keys are sent. The method runs only while the driver has a session id.
    ''' </summary>
    Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IList(Of IWebElement)
        If sessionchecker() = False Then
            ctrlDiv = driver.FindElements(By.Id(ElementName))

            If ctrlDiv Is Nothing Then
                blnNothing = True
                Exit Function
            End If

            For Each wb As IWebElement In ctrlDiv
                wb.SendKeys(ElementValue)
            Next
            PerformsendKeysById = 0
        Else
        End If


    End Function
    ''' <summary>
    ''' Same as the id version, but matches on the name attribute and has no session check.
    ''' </summary>
    Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IList(Of IWebElement)
        ctrlDiv = driver.FindElements(By.Name(ElementName))
        For Each wb As IWebElement In ctrlDiv
            wb.SendKeys(ElementValue)
        Next
        PerformsendKeysByName = 0
    End Function
    ''' <summary>
    ''' SelectElement wraps a select element, and its constructor throws for any other tag.
    ''' SelectByIndex counts options from 0. Both failures are skipped under On Error Resume Next.
    ''' </summary>
    Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Id(ElementName))
        Dim SelectElement As New SelectElement(ctrlDiv)
        SelectElement.SelectByIndex(ElementValue)
    End Function
    Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Name(ElementName))
        Dim SelectElement As New SelectElement(ctrlDiv)
        SelectElement.SelectByIndex(ElementValue)
    End Function
    ''' <summary>
    ''' SelectByValue matches an option's value attribute, while the next method's SelectByText
    ''' matches the option's visible text.
    ''' </summary>
    Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Id(ElementName))
        Dim SelectElement As New SelectElement(ctrlDiv)
        SelectElement.SelectByValue(ElementValue)
    End Function
    Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Id(ElementName))
        Dim SelectElement As New SelectElement(ctrlDiv)
        SelectElement.SelectByText(ElementValue)
    End Function
    Function PerformRadioClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Id(ElementName))
        ctrlDiv.Click()
        PerformRadioClickById = 0
    End Function
    Function PerformRadioClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Name(ElementName))
        ctrlDiv.Click()
        PerformRadioClickByName = 0
    End Function
    ''' <summary>
    ''' Submit sends the form that contains the element instead of clicking it, which differs from
    ''' the click-based methods.
    ''' </summary>
    Function PerformButtonClickById(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Id(ElementName))
        ctrlDiv.Submit()
        PerformButtonClickById = 0
    End Function
    ''' <summary>
    ''' The XPath is fixed to the element with id btnSubmit, so ElementName does not affect which
    ''' element is clicked.
    ''' </summary>
    Function PerformButtonClickByXpath(ByVal ElementName As String) As Integer
        On Error Resume Next
        driver.FindElement(By.XPath(".//*[@id = 'btnSubmit']")).Click()

        PerformButtonClickByXpath = 0
    End Function
    Function PerformButtonClickByName(ByVal ElementName As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.Name(ElementName))
        ctrlDiv.Submit()
        PerformButtonClickByName = 0
    End Function
    ''' <summary>
    ''' Loads the page and returns 0. A failure sets blnNothing and the result still defaults to 0.
    ''' </summary>
    Function Navigate(ByVal Url As String) As Integer
        Try
            driver.Navigate().GoToUrl(Url)
            Navigate = 0
        Catch ex As Exception
            blnNothing = True
        End Try

    End Function
    Function PerformScript(ByVal Script As String) As Integer
        On Error Resume Next
        ' RemoteWebDriver implements IJavaScriptExecutor, so this cast succeeds whenever driver
        ' has been created. The script's return value is discarded.
        Dim js As IJavaScriptExecutor = driver
        If js Is Nothing Then
            blnNothing = True
            Exit Function
        End If
        js.ExecuteScript(Script)
    End Function

    ''' <summary>
    ''' Returns True only when the driver has no session id and False otherwise. It has no error
    ''' handler, so a driver that is still Nothing raises an exception in the caller.
    ''' </summary>
    Function sessionchecker() As Boolean
        If (driver.SessionId Is Nothing) Then
            sessionchecker = True
        End If
    End Function
    ''' <summary>
    ''' Returns the current address only when both the browser and its driver process are running.
    ''' Otherwise it returns "" and may dispose the driver or set blnNothing. Safari, or any other
    ''' name, falls through to "". Any exception disposes the driver, sets blnNothing and returns
    ''' "".
    ''' </summary>
    Function Url() As String
        Try
            If browserName = "Chrome" Then
                Dim killkr As Process() = Process.GetProcessesByName("chrome")
                Dim killkr2 As Process() = Process.GetProcessesByName("chromedriver")
                ' With no session, the driver is disposed. The method then exits, returning
                ' Nothing rather than "", either right after DriverClose matches or after a
                ' further Quit.
                If (driver.SessionId Is Nothing) Then
                    DisposeForDriver()
                    If DriverClose() Then
                        Exit Function
                    End If
                    driver.Quit()

                    Exit Function
                ElseIf killkr.Length = 0 Then
                    blnNothing = True
                    DisposeForDriver()
                    Return ""
                ElseIf killkr2.Length = 0 Then
                    blnNothing = True
                    Return ""
                ElseIf killkr.Length = 20 Then
                    blnNothing = True
                    Return ""
                Else
                    ' The address is read only when HasApplicationCache is False. When it is True,
                    ' "" is returned.
                    If driver.HasApplicationCache = False Then
                        Return driver.Url
                    Else
                        Return ""
                    End If

                End If
            ElseIf browserName = "FireFox" Then
                Dim killkr As Process() = Process.GetProcessesByName("firefox")
                Dim killkr2 As Process() = Process.GetProcessesByName("geckodriver")
                If (driver.SessionId Is Nothing) Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            ElseIf browserName = "Edge" Then
                Dim killkr As Process() = Process.GetProcessesByName("msedge")
                Dim killkr2 As Process() = Process.GetProcessesByName("msedgedriver")
                If (driver.SessionId Is Nothing) Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            ElseIf browserName = "IE" Then
                Dim killkr As Process() = Process.GetProcessesByName("iexplore")
                Dim killkr2 As Process() = Process.GetProcessesByName("IEDriverServer")
                If (driver.SessionId Is Nothing) Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr.Length = 0 Then
                    DisposeForDriver()
                    Return ""
                ElseIf killkr2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            End If
            Return ""
        Catch ex As Exception
            DisposeForDriver()
            blnNothing = True
            Return ""
        End Try

    End Function
    ''' <summary>
    ''' Kills every process with the browser's name on the machine, including browser windows that
    ''' this driver did not open. The driver session itself is not quit. Edge and Safari have no
    ''' branch, and errors are ignored.
    ''' </summary>
    Sub QuitForDriver()
        On Error Resume Next

        If browserName = "Chrome" Then
            Dim killkr As Process() = Process.GetProcessesByName("chrome")
            For Each p As Process In killkr
                p.Kill()
            Next
        ElseIf browserName = "FireFox" Then
            Dim killkr As Process() = Process.GetProcessesByName("firefox")
            For Each p As Process In killkr
                p.Kill()
            Next


        ElseIf browserName = "IE" Then
            Dim killkr As Process() = Process.GetProcessesByName("iexplore")
            For Each p As Process In killkr
                p.Kill()
            Next
        End If
    End Sub
    Function ClickOnCssClassMul_Link(ByVal CssClass As String) As Integer
        On Error Resume Next
        Dim lnkX As IWebElement

        ' Index 1 picks the second element with that class. When fewer than two exist, the index
        ' error is skipped and nothing is clicked.
        lnkX = driver.FindElementsByClassName(CssClass)(1)
        lnkX.Click()

    End Function
    Function ClickOnCssClassLink(ByVal CssClass As String) As Integer
        On Error Resume Next
        Dim lnkX As IWebElement

        lnkX = driver.FindElementByClassName(CssClass)
        lnkX.Click()

    End Function
    ''' <summary>
    ''' Despite its name, the Url parameter is used as a CSS selector.
    ''' </summary>
    Function PerformLinkByCssSelector(ByVal Url As String) As Integer
        On Error Resume Next
        Dim lnkX As IWebElement
        lnkX = driver.FindElement(By.CssSelector(Url))

        If lnkX Is Nothing Then
            blnNothing = True
            Exit Function
        End If
        lnkX.Click()
    End Function

    ''' <summary>
    ''' WindowHandles lists the open windows and tabs, and tab indexes them from 0. An out-of-range
    ''' index leaves handle as Nothing, which sets blnNothing.
    ''' </summary>
    Function SwitchToTab(ByVal tab As Integer) As Integer
        On Error Resume Next
        Dim handle As String = driver.WindowHandles(tab).ToString

        If handle Is Nothing Then
            blnNothing = True
            Exit Function
        End If

        driver.SwitchTo.Window(handle)
    End Function

    Function GetCountByxPath(ByVal Element As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IList(Of IWebElement)

        ' FindElements returns an empty list when nothing matches, so the count is then 0.
        ctrlDiv = driver.FindElements(By.XPath(Element))
        Return ctrlDiv.Count
    End Function

    ''' <summary>
    ''' This and the similar page checks below return True only when the page's HTML contains the
    ''' given text. In every other case, including a read error, they return the default False.
    ''' </summary>
    Function PageSource() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("No e-Filing records found.") Then
            PageSource = True
        End If
    End Function
    Function PageSource_OutStanding() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("User ID or Password is invalid.") Then
            PageSource_OutStanding = True
        End If
    End Function

    ''' <summary>
    ''' Waits 300 ms, then searches the text of the body element that GetContent returns. If
    ''' GetContent returns Nothing, the error is skipped and the result stays False.
    ''' </summary>
    Function AadhaarLinked() As Boolean
        On Error Resume Next
        System.Threading.Thread.Sleep(300)
        If GetContent("body").ToString.Contains("is already linked to given Aadhaar") Then
            AadhaarLinked = True
        End If
    End Function
    Function getInnerText(elementName As String) As String
        On Error Resume Next
        Dim elements As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))
        ' Returns the third match's text only when exactly three elements match. Any other count
        ' returns Nothing.
        If elements.Count = 3 Then
            getInnerText = elements(2).Text
        Else
        End If
    End Function



    ''' <summary>
    ''' Declared without a return type, so it returns Object. The value is the text of the first
    ''' element with the given tag name, or Nothing when there is no session or no such element.
    ''' </summary>
    Function GetContent(ByVal Body As String)
        On Error Resume Next
        If sessionchecker() = False Then
            Dim ctrlDiv = driver.FindElementByTagName(Body).Text

            If ctrlDiv Is Nothing Then
                blnNothing = True
                Exit Function
            End If

            GetContent = ctrlDiv


        End If

    End Function
    ''' <summary>
    ''' Returns the text of the first XPath match. When nothing matches, the failed statement is
    ''' skipped and Nothing is returned.
    ''' </summary>
    Function GetStringbyPath(ByVal xpathstring As String) As String
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.XPath(xpathstring))
        Dim Text As String = driver.FindElement(By.XPath(xpathstring)).Text
        Return Text
    End Function
    ''' <summary>
    ''' Returns 0 after a successful click. On failure, three specific cdk-overlay-4 button paths
    ''' are retried with cdk-overlay-5. blnNothing is then set whether or not the retry ran. An
    ''' exception from the retry click is not caught here.
    ''' </summary>
    Function ClickByXpath(ByVal path As String) As Integer
        Try

            If sessionchecker() = False Then
                driver.FindElement(By.XPath(path)).Click()
                Return 0
            End If
        Catch ex As Exception
            If sessionchecker() = False Then
                If path = "//*[@id='cdk-overlay-4']/div/div/span[4]/span/button" Then
                    driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[4]/span/button")).Click()
                End If
                If path = "//*[@id='cdk-overlay-4']/div/div/span[3]/span/button" Then
                    driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[3]/span/button")).Click()
                End If
                If path = "//*[@id='cdk-overlay-4']/div/div/span[2]/span/button" Then
                    driver.FindElement(By.XPath("//*[@id='cdk-overlay-5']/div/div/span[2]/span/button")).Click()
                End If
                blnNothing = True
                Return 0
            End If

        End Try

    End Function


    Sub BackspaceKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim element As IWebElement
        element = driver.FindElement(By.Id(elementName))
        element.SendKeys(Keys.Backspace)
    End Sub
    Function DemandStatus() As Boolean
        On Error Resume Next
        ' True when either message appears in the page's HTML.
        If driver.PageSource.Contains("No Pending Actions Found") Or driver.PageSource.Contains("You have ITR(s) pending for verification") Then
            DemandStatus = True
        Else
        End If

    End Function

    Function PrevalidateBankAccount() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("Prevalidate your Bank Account") Then
            PrevalidateBankAccount = True
        Else
        End If

    End Function

    ''' <summary>
    ''' Tries list items at XPath positions 1 through 34 of one fixed list and clicks each item
    ''' whose text equals Value2Check. Positions that do not exist fail silently. ElementName is not
    ''' used.
    ''' </summary>
    Function clickinnerelement(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim collectionX As String
        Dim i As Int16
        For i = 1 To 34
            collectionX = driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" + i.ToString + "]")).Text
            If collectionX = Value2Check Then
                driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" + i.ToString + "]")).Click()
            End If

        Next

    End Function

    ''' <summary>
    ''' Same as clickinnerelement, but for a different fixed list, positions 1 through 36.
    ''' </summary>
    Function clickinnerelement2(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        On Error Resume Next
        Dim collectionX As String
        Dim i As Int16
        For i = 1 To 36
            collectionX = driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" + i.ToString + "]")).Text
            If collectionX = Value2Check Then
                driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" + i.ToString + "]")).Click()
            End If
        Next

    End Function
    Function GetArrayByxPath(ByVal Element As String) As String
        On Error Resume Next
        Dim ctrlDiv As IList(Of IWebElement)

        ctrlDiv = driver.FindElements(By.XPath(Element))
        ' Returns the first match's text. With no matches, the index error is skipped and Nothing
        ' is returned.
        Return ctrlDiv(0).Text
    End Function

    Function PageSource_TextField() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("This is a Mandatory Field.") Then
            PageSource_TextField = True
        End If

    End Function
    Function PageSource_disable() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("Individual taxpayer") Then
            PageSource_disable = True
        End If

    End Function
    Function PageSource_disblecont() As Boolean
        On Error Resume Next
        ' Matches the word anywhere in the HTML, including attribute names and values, not only
        ' visible text.
        If driver.PageSource.Contains("disabled") Then
            PageSource_disblecont = True
        End If

    End Function

    Public Sub EnterKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim element As IWebElement
        element = driver.FindElement(By.Id(elementName))
        ' A missing element makes FindElement throw, and the skipped assignment leaves element as
        ' Nothing. That sets blnNothing instead of sending Enter.
        If element Is Nothing Then
            blnNothing = True
            Exit Sub
        Else
            element.SendKeys(Keys.Enter)
        End If
    End Sub
    Function nomatchfound() As Boolean
        On Error Resume Next
        If driver.PageSource.Contains("No Match Found") Then
            nomatchfound = True
        Else
        End If
    End Function

    Function PerformDropdownselectByTextByXPath(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next
        Dim ctrlDiv As IWebElement
        ctrlDiv = driver.FindElement(By.XPath(ElementName))
        Dim SelectElement As New SelectElement(ctrlDiv)
        SelectElement.SelectByText(ElementValue)
    End Function

    ''' <summary>
    ''' True only when the entire page source equals this exact message. Url uses this to decide
    ''' whether to exit before calling Quit. There is no error handler, so a failed PageSource read
    ''' propagates to the caller.
    ''' </summary>
    Public Function DriverClose() As Boolean
        DriverClose = False
        If driver.PageSource = "Function evaluation disabled because a previous function evaluation timed out. You must continue execution to reenable function evaluation." Then
            DriverClose = True
        End If

    End Function


End Class
