' Wraps one Selenium RemoteWebDriver behind helpers that start a chosen browser, find page
' elements by id, name, CSS selector, XPath, class or tag, and then click, type, pick dropdown
' options, read text or run scripts. One of the two constructors starts the browser. It takes the
' driver executable from the application folder, chosen by the browser string. That string is kept
' in browserName, and DisposeForDriver, Url and QuitForDriver later use it to pick the process
' names to check or kill. Most helpers run under On Error Resume Next, so a failed lookup or click
' moves on to the next statement, and the caller gets a default return value or the blnNothing
' flag where a method sets it. Several helpers call sessionchecker before touching the page.
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports OpenQA.Selenium.Firefox
Imports OpenQA.Selenium.Remote
Imports OpenQA.Selenium.Support.UI

''' <summary>
''' Each instance owns one browser session in driver. The process-killing methods act on every
''' process with the matching name on the machine, not only those started by this instance.
''' </summary>
Public Class DriverforAutomation

    ''' <summary>
    ''' Stays Nothing if the browser string matches no branch, or if starting fails in the
    ''' one-argument constructor. Helpers then dereference Nothing, and the failure either goes into
    ''' their error handler or is thrown to the caller.
    ''' </summary>
    Private driver As RemoteWebDriver = Nothing
    ''' <summary>
    ''' Compared by exact match against "Chrome", "FireFox", "IE", "Safari" and "Edge". Any other
    ''' value starts no browser and makes the process-handling methods do nothing.
    ''' </summary>
    Private browserName As String = "" ''added for identification of drivers

    ''' <summary>
    ''' Starts the named browser with its driver executable taken from Application.StartupPath. Any
    ''' exception during start-up is caught here, so the constructor always returns, and a failed
    ''' start shows only as driver remaining Nothing.
    ''' </summary>
    Public Sub New(ByVal strBrowser As String)
        ' browserName is still empty at this point, so no DisposeForDriver branch matches and
        ' nothing is stopped by this call.
        Call DisposeForDriver()

        Try
            browserName = strBrowser

            If strBrowser = "Chrome" Then
                Dim strPath As String

                Dim chromeDriverService As Chrome.ChromeDriverService
                strPath = Application.StartupPath

                ' The service looks for chromedriver.exe in the folder the application was started
                ' from, so the driver must be shipped next to the executable.
                chromeDriverService = ChromeDriverService.CreateDefaultService(strPath, "chromedriver.exe")

                Dim myoption As New ChromeOptions

                ' Keeps the driver's console window from appearing while the browser runs.
                chromeDriverService.HideCommandPromptWindow = True

                myoption.Proxy = Nothing
                myoption.AddExcludedArgument("ignore-certifcate-errors")
                ' Lets pages open pop-up windows, which SwitchToTab can then reach through
                ' WindowHandles.
                myoption.AddUserProfilePreference("disable-popup-blocking", "true")

                myoption.AddArguments("chrome.switches", "--disable-extensions")
                ' Makes PDF links download as files instead of opening in the browser's built-in
                ' viewer.
                myoption.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
                myoption.AddArgument("start-maximized")
                'Start
                'Added for browser automation

                myoption.AddArgument("no-sandbox")

                myoption.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")
                'End
                driver = New ChromeDriver(chromeDriverService, myoption, TimeSpan.FromSeconds(30))

            ElseIf strBrowser = "FireFox" Then
                Dim strPath As String
                Dim firefoxDriverService As FirefoxDriverService
                strPath = Application.StartupPath
                firefoxDriverService = FirefoxDriverService.CreateDefaultService(strPath, "geckodriver.exe")

                Dim firefoxOptions As New FirefoxOptions()
                firefoxDriverService.HideCommandPromptWindow = True
                firefoxDriverService.HideCommandPromptWindow = True
                ' Firefox gets a 1000-second command timeout, compared with 30 seconds for Chrome
                ' above; the IE, Safari and Edge branches use the library default.
                driver = New FirefoxDriver(firefoxDriverService, firefoxOptions, TimeSpan.FromSeconds(1000))

            ElseIf strBrowser = "IE" Then
                Dim strPath As String
                Dim internetExplorerDriverService As IE.InternetExplorerDriverService
                strPath = Application.StartupPath
                internetExplorerDriverService = IE.InternetExplorerDriverService.CreateDefaultService(strPath, "IEDriverServer.exe")
                Dim internetExplorerOptions As New IE.InternetExplorerOptions()
                internetExplorerOptions.IgnoreZoomLevel = True
                ' Accepting unhandled prompts means an alert is answered with OK instead of making
                ' the next command fail.
                internetExplorerOptions.UnhandledPromptBehavior = UnhandledPromptBehavior.Accept
                ' Lets IE start even when its protected-mode settings differ between security
                ' zones.
                internetExplorerOptions.IntroduceInstabilityByIgnoringProtectedModeSettings = True
                internetExplorerDriverService.HideCommandPromptWindow = True
                driver = New IE.InternetExplorerDriver(internetExplorerDriverService, internetExplorerOptions)
            ElseIf strBrowser = "Safari" Then
                Dim strPath As String
                Dim safariDriverService As Safari.SafariDriverService
                strPath = Application.StartupPath
                safariDriverService = Safari.SafariDriverService.CreateDefaultService(strPath, "chromedriver.exe")
                Dim safariOptions As New Safari.SafariOptions()
                safariDriverService.HideCommandPromptWindow = True
                driver = New Safari.SafariDriver(safariDriverService, safariOptions)
                ''edge
            ElseIf strBrowser = "Edge" Then
                Dim strPath As String
                Dim edgedriver As Edge.EdgeDriverService
                strPath = Application.StartupPath
                edgedriver = Edge.EdgeDriverService.CreateDefaultService(strPath, "msedgedriver.exe")

                Dim edgeOptions As New Edge.EdgeOptions()
                edgedriver.HideCommandPromptWindow = True
                driver = New Edge.EdgeDriver(edgedriver, edgeOptions)



            End If
        Catch ex As Exception
            ' The exception goes no further than this local, so a caller cannot see why a start
            ' failed.
            Dim stToken As String
            stToken = ex.StackTrace.ToString()
        End Try

    End Sub
    ''added on 10/07/2023
    Public Function SelectAndSendEnterkey(ByVal ElementID As String) As Integer
        ' Clicks the element with the given id, then sends End, Enter and Enter as desktop
        ' keystrokes, pausing 1, 2 and 1.5 seconds around them, and returns 0. A missing element
        ' sets blnChromeNothing, and a closed session exits; both paths also end with the Integer
        ' default 0.
        On Error Resume Next
        ' sessionchecker returns True only when the driver has no session id, so False here means
        ' the session is alive.
        If sessionchecker() = False Then
            Dim myelement As IWebElement = driver.FindElement(By.Id(ElementID))

            If myelement Is Nothing Then
                blnChromeNothing = True
            Else
                myelement.Click()
                System.Threading.Thread.Sleep(1000)
                ' My.Computer.Keyboard.SendKeys goes to whichever desktop window has focus, not
                ' through WebDriver, so the browser must be in the foreground for these keys to
                ' reach the page.
                My.Computer.Keyboard.SendKeys("{END}")
                System.Threading.Thread.Sleep(2000)
                My.Computer.Keyboard.SendKeys("{ENTER}")
                System.Threading.Thread.Sleep(1500)
                My.Computer.Keyboard.SendKeys("{ENTER}")

                Return 0
            End If
        Else
            Exit Function
        End If
    End Function
    ''' <summary>
    ''' Does the same browser selection as the one-argument constructor and adds download settings
    ''' that point at downloadFilepath, creating that folder if it is missing. There is no Try here,
    ''' so a driver that fails to start throws to the caller.
    ''' </summary>
    Public Sub New(ByVal strBrowser As String, ByVal downloadFilepath As String)

        Call DisposeForDriver()
        browserName = strBrowser

        If Not System.IO.Directory.Exists(downloadFilepath) Then
            System.IO.Directory.CreateDirectory(downloadFilepath)
        End If

        ' Holds download preferences for Chrome. The Chrome branch nests this dictionary under
        ' "download", and the IE and Safari branches pass the same dictionary as a "download"
        ' capability.
        Dim chromePreference As New Dictionary(Of String, Object)()
        chromePreference.Add("prompt_for_download", "false")
        chromePreference.Add("default_directory", downloadFilepath)

        If strBrowser = "Chrome" Then
            Dim strPath As String

            Dim chromeDriverService As Chrome.ChromeDriverService
            strPath = Application.StartupPath

            chromeDriverService = ChromeDriverService.CreateDefaultService(strPath, "chromedriver.exe")

            Dim myoption As New ChromeOptions

            chromeDriverService.HideCommandPromptWindow = True

            myoption.Proxy = Nothing
            myoption.AddExcludedArgument("ignore-certifcate-errors")
            myoption.AddArguments("chrome.switches", "--disable-extensions")
            myoption.AddArgument("no-sandbox")

            myoption.AddUserProfilePreference("plugins.always_open_pdf_externally", True)
            myoption.AddArgument("start-maximized")

            ' The folder and prompt settings are given twice: once through the nested dictionary
            ' and again below as dotted preference names such as download.default_directory.
            myoption.AddUserProfilePreference("download", chromePreference)
            myoption.AddArgument("no-sandbox")
            myoption.AddArguments("chrome.switches", "--disable-extensions", "--disable-blink-features", "--disable-blink-features=AutomationControlled")

            ' Every instance started by this constructor uses the same fixed profile folder, so
            ' cookies and settings carry over between runs.
            myoption.AddArgument("--user-data-dir=C:\Temp\ChromeTestProfile")
            myoption.AddUserProfilePreference("download.default_directory", downloadFilepath)
            myoption.AddUserProfilePreference("download.prompt_for_download", False)
            myoption.AddUserProfilePreference("download.directory_upgrade", True)
            myoption.AddUserProfilePreference("safebrowsing.enabled", True)

            driver = New ChromeDriver(chromeDriverService, myoption)
        ElseIf strBrowser = "FireFox" Then
            Dim strPath As String
            Dim firefoxDriverService As FirefoxDriverService
            strPath = Application.StartupPath
            firefoxDriverService = FirefoxDriverService.CreateDefaultService(strPath, "geckodriver.exe")
            Dim firefoxOptions As New FirefoxOptions()


            firefoxOptions.SetPreference("browser.download.dir", downloadFilepath)
            ' A folderList of 2 tells Firefox to save into the custom folder in
            ' browser.download.dir rather than its default downloads folder.
            firefoxOptions.SetPreference("browser.download.folderList", 2)
            firefoxOptions.SetPreference("browser.download.manager.showWhenStarting", False)
            ' All three calls set the same preference name, so each replaces the one before and
            ' only application/pdf remains in effect.
            firefoxOptions.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/x-gzip")
            firefoxOptions.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/zip")
            firefoxOptions.SetPreference("browser.helperApps.neverAsk.saveToDisk", "application/pdf")
            ' With the built-in PDF viewer off and PDF on the never-ask list, PDF responses are
            ' saved straight into downloadFilepath.
            firefoxOptions.SetPreference("pdfjs.disabled", True)

            Const FirefoxProgramFiles As String = "C:\Program Files\Mozilla Firefox\firefox.exe"
            ' Firefox is launched from this fixed install path rather than located by the driver
            ' service.
            firefoxDriverService.FirefoxBinaryPath = FirefoxProgramFiles

            firefoxDriverService.HideCommandPromptWindow = True
            driver = New FirefoxDriver(firefoxDriverService, firefoxOptions, TimeSpan.FromSeconds(1000))

        ElseIf strBrowser = "IE" Then
            Dim strPath As String
            Dim internetExplorerDriverService As IE.InternetExplorerDriverService
            strPath = Application.StartupPath
            internetExplorerDriverService = IE.InternetExplorerDriverService.CreateDefaultService(strPath, "InternetExplorerDriver.exe")
            Dim internetExplorerOptions As New IE.InternetExplorerOptions

            internetExplorerDriverService.HideCommandPromptWindow = True
            internetExplorerOptions.AddAdditionalCapability("download", chromePreference)
            driver = New IE.InternetExplorerDriver(internetExplorerDriverService, internetExplorerOptions)
        ElseIf strBrowser = "Safari" Then
            Dim strPath As String
            Dim safariDriverService As Safari.SafariDriverService
            strPath = Application.StartupPath
            safariDriverService = Safari.SafariDriverService.CreateDefaultService(strPath, "")
            Dim safariOptions As New Safari.SafariOptions()

            safariDriverService.HideCommandPromptWindow = True
            safariOptions.AddAdditionalCapability("download", chromePreference)
            driver = New Safari.SafariDriver(safariDriverService, safariOptions)

            ''edge

        ElseIf strBrowser = "Edge" Then
            Dim strPath As String
            Dim edgedriver As Edge.EdgeDriverService

            strPath = Application.StartupPath
            edgedriver = Edge.EdgeDriverService.CreateDefaultService(strPath, "msedgedriver.exe")

            Dim edgeOptions As New Edge.EdgeOptions()
            edgedriver.HideCommandPromptWindow = True


            ' Edge receives only the download folder, as an additional capability, with none of
            ' the prompt or upgrade settings given to Chrome.
            edgeOptions.AddAdditionalCapability("download.default_directory", downloadFilepath)

            driver = New Edge.EdgeDriver(edgedriver, edgeOptions)


        End If
    End Sub


    ''' <summary>
    ''' Returns the visible text of the first element matching the XPath, or an empty string when
    ''' nothing matches. FindElements returns an empty list rather than throwing, so the Catch and
    ''' blnNothing are reached only on other failures, such as a bad XPath or a driver that is
    ''' Nothing.
    ''' </summary>
    Public Function getInnerTextbyXpath(ByVal elementName As String) As String
        Dim innerText As String = ""
        Try
            Dim collection As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))
            If collection.Count > 0 Then

                Return (collection(0).Text)
            End If
            Return (innerText)
        Catch ex As Exception
            blnNothing = True
            Return (innerText)
        End Try
    End Function
    ''' <summary>
    ''' Deletes every folder whose name starts with scoped_dir anywhere under the user's temp
    ''' folder, together with its contents. Each delete is tried separately, so a folder still
    ''' locked by a running process is skipped and the rest are still removed. If the listing itself
    ''' fails, the outer Catch ends the sweep with nothing deleted.
    ''' </summary>
    Private Sub DeleteScopeDirectory()
        Try
            Dim scopeDirectoryPath As String = System.IO.Path.GetTempPath()

            ' Delete directories that match a specific pattern
            Dim directoriesToDelete As String() = System.IO.Directory.GetDirectories(scopeDirectoryPath, "scoped_dir*", System.IO.SearchOption.AllDirectories)
            For Each directoryPath As String In directoriesToDelete
                Try
                    System.IO.Directory.Delete(directoryPath, True)


                Catch ex As Exception
                    Dim text As String = ex.Message
                End Try
            Next


        Catch ex As Exception

            Dim text As String = ex.Message


        End Try


    End Sub
    ''' <summary>
    ''' Stops the driver for the current browserName by killing every process on the machine with
    ''' the matching driver executable name, then calling driver.Quit. Safari and an empty
    ''' browserName match no branch, so nothing happens for them. There is no error handler, so an
    ''' exception from Kill or Quit reaches the caller.
    ''' </summary>
    Public Function DisposeForDriver()

        If browserName = "Chrome" Then
            Dim chromepro() As System.Diagnostics.Process
            Dim Browser_Length As Integer

            chromepro = System.Diagnostics.Process.GetProcessesByName("chromedriver")


            Browser_Length = chromepro.Length
            ' For Chrome, Quit is reached only when at least one chromedriver process was found.
            ' The temp-folder sweep below runs either way.
            If Browser_Length > 0 Then
                ' Walks the process array from the last index down. With 3 processes, the kills
                ' hit indices 2, 1 and 0, and the loop stops when the count reaches 0.
                While Browser_Length > 0
                    chromepro(Browser_Length - 1).Kill()
                    Browser_Length = Browser_Length - 1
                End While
                driver.Quit()
            End If
            '' added on 20-11-2023
            Call DeleteScopeDirectory()

        ElseIf browserName = "FireFox" Then
            Dim firefoxpro() As System.Diagnostics.Process
            Dim Browser_Length As Integer


            firefoxpro = System.Diagnostics.Process.GetProcessesByName("geckodriver")


            Browser_Length = firefoxpro.Length

            While Browser_Length > 0
                firefoxpro(Browser_Length - 1).Kill()
                Browser_Length = Browser_Length - 1
            End While
            ' Unlike the Chrome branch, Quit runs here even when no geckodriver process was found.
            driver.Quit()
        ElseIf browserName = "IE" Then
            Dim iepro() As System.Diagnostics.Process
            Dim Browser_Length As Integer

            iepro = System.Diagnostics.Process.GetProcessesByName("IEDriverServer")


            Browser_Length = iepro.Length

            While Browser_Length > 0
                iepro(Browser_Length - 1).Kill()
                Browser_Length = Browser_Length - 1
            End While
            driver.Quit()
        ElseIf browserName = "Edge" Then
            Dim iepro() As System.Diagnostics.Process
            Dim Browser_Length As Integer

            iepro = System.Diagnostics.Process.GetProcessesByName("msedgedriver")


            Browser_Length = iepro.Length

            While Browser_Length > 0
                iepro(Browser_Length - 1).Kill()
                Browser_Length = Browser_Length - 1
            End While
            driver.Quit()
        End If

    End Function
    ''' <summary>
    ''' Gets an <see cref="IOptions"/> that can be used to configure the
    ''' browser under automation.
    ''' </summary>
    Public ReadOnly Property Manage() As IOptions
        Get
            ' Gives callers direct access to the running driver's timeouts, cookies and window
            ' settings. This throws when no driver was started.
            Return driver.Manage()
        End Get
    End Property

    ''' <summary>
    ''' Reports whether a CSS selector matches anything. FindElement throws on no match, the resumed
    ''' statement leaves myElement as Nothing, and the method returns False.
    ''' </summary>
    Public Function CheckForControl(ByVal ElementName As String) As Boolean

        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.CssSelector(ElementName))
        If Not (myElement Is Nothing) Then
            Return True
        End If
        Return False
    End Function

    ''' <summary>
    ''' Clicks every element whose text equals Value2Check exactly, not just the first one. retVal
    ''' is never assigned, so the result is always 0.
    ''' </summary>
    Public Function ClickElementFromMulti(ByVal ElementName As String, ByVal Value2Check As String) As Integer

        On Error Resume Next

        Dim retVal As Integer
        Dim myElement As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each itm As IWebElement In myElement
            If itm.Text = Value2Check Then
                itm.Click()
            End If
        Next

        Return retVal
    End Function

    ''' <summary>
    ''' Clicks the first element whose visible text contains Value2Check and whose href contains
    ''' checkInsideUrl, then returns at once. Both tests are substring matches, so "Form" also
    ''' matches "Form 16".
    ''' </summary>
    Public Function ClickElementFromMultiContainsWith(ByVal ElementName As String, ByVal Value2Check As String, ByVal checkInsideUrl As String) As Integer
        On Error Resume Next
        Dim retVal As Integer
        Dim anchors As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))

        For Each itm As IWebElement In anchors
            Dim href As String = itm.GetAttribute("href")
            If itm.Text.Contains(Value2Check) Then
                If href.Contains(checkInsideUrl) Then
                    itm.Click()
                    Return retVal
                End If

            End If
        Next

        Return retVal
    End Function

    ''' <summary>
    ''' Clicks the first element whose text contains Value2Check, switches to the second window
    ''' handle, and sends the characters Ctrl+S to the clicked element as text. It returns after the
    ''' first match, and always returns 0.
    ''' </summary>
    Public Function ClickElementFromMultiContains(ByVal ElementName As String, ByVal Value2Check As String) As Integer

        On Error Resume Next
        '' old working dont change at thany context
        Dim retVal As Integer
        Dim myElement As IList(Of IWebElement) = driver.FindElements(By.CssSelector(ElementName))
        For Each itm As IWebElement In myElement
            If itm.Text.Contains(Value2Check) Then
                itm.Click()
                SwitchToTab(1)
                itm.SendKeys("Ctrl+S")
                Return retVal
            End If
        Next
        Return retVal
    End Function
    ''' <summary>
    ''' Clicks the first XPath match. A failed lookup or click is skipped by the handler, and 0 is
    ''' returned either way.
    ''' </summary>
    Public Function PerformXPath(ByVal ElementName As String) As Integer
        Dim retVal As Integer

        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.XPath(ElementName))

        myElement.Click()

        Return retVal
    End Function

    ''' <summary>
    ''' Types Value into the first XPath match. As with PerformXPath, a failure still returns 0.
    ''' </summary>
    Public Function PerformXPathSendKey(ByVal ElementName As String, ByVal Value As String) As Integer
        Dim retVal As Integer

        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.XPath(ElementName))

        myElement.SendKeys(Value)

        Return retVal
    End Function

    ''' <summary>
    ''' Types ElementValue into every element with this id. FindElements gives an empty list, not
    ''' Nothing, when there is no match, so in that case the loop does nothing and 0 is returned.
    ''' </summary>
    Public Function PerformsendKeysById(ByVal ElementName As String, ByVal ElementValue As String) As Integer
        On Error Resume Next

        If sessionchecker() = False Then
            Dim myElement As IList(Of IWebElement) = driver.FindElements(By.Id(ElementName))
            If myElement Is Nothing Then
                blnNothing = True
            Else
                For Each obj As IWebElement In myElement

                    obj.SendKeys(ElementValue)
                Next
            End If
            Return 0
        Else
            Exit Function
        End If

    End Function

    ''' <summary>
    ''' Types ElementValue into every element with this name attribute. There is no session check
    ''' here, unlike the id version.
    ''' </summary>
    Public Function PerformsendKeysByName(ByVal ElementName As String, ByVal ElementValue As String) As Integer

        On Error Resume Next

        Dim myElement As IList(Of IWebElement) = driver.FindElements(By.Name(ElementName))

        For Each obj As IWebElement In myElement

            obj.SendKeys(ElementValue)
        Next

        Return 0
    End Function
    ''' <summary>
    ''' Has no error handler, so a missing element's exception reaches the caller. It is declared
    ''' without a return type and returns Nothing.
    ''' </summary>
    Public Function ClickById(ByVal id As String)
        driver.FindElement(By.Id(id)).Click()
    End Function

    ''' <summary>
    ''' Blocks until an element with this id is present and visible. Once timeoutSeconds have
    ''' passed, WebDriverWait throws a timeout exception to the caller.
    ''' </summary>
    Public Function WaitForElementById(ByVal elementId As String, ByVal timeoutSeconds As Integer)
        Dim wait As New WebDriverWait(driver, TimeSpan.FromSeconds(timeoutSeconds))
        wait.Until(ExpectedConditions.ElementIsVisible(By.Id(elementId)))
    End Function
    ''' <summary>
    ''' SelectElement needs a select tag. SelectByIndex is zero-based, so an ElementValue of 0 picks
    ''' the first option.
    ''' </summary>
    Public Function PerformDropdownselectByIndexById(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer

        On Error Resume Next

        Dim dropdown As IWebElement = driver.FindElement(By.Id(ElementName))

        Dim select_deductor As New SelectElement(dropdown)

        select_deductor.SelectByIndex(ElementValue)

        Return 0
    End Function

    Public Function PerformDropdownselectByIndexByName(ByVal ElementName As String, ByVal ElementValue As Integer) As Integer

        On Error Resume Next

        Dim dropdown As IWebElement = driver.FindElement(By.Name(ElementName))

        Dim select_deductor As New SelectElement(dropdown)

        select_deductor.SelectByIndex(ElementValue)

        Return 0
    End Function
    ''' <summary>
    ''' Matches the option's value attribute, not its visible text, so the two may differ.
    ''' </summary>
    Public Function PerformDropdownselectByValueById(ByVal ElementName As String, ByVal ElementValue As String) As Integer

        On Error Resume Next

        Dim dropdown As IWebElement = driver.FindElement(By.Id(ElementName))

        Dim select_deductor As New SelectElement(dropdown)

        select_deductor.SelectByValue(ElementValue)

        Return 0
    End Function

    ''' <summary>
    ''' Matches the option's visible text exactly, ignoring its value attribute.
    ''' </summary>
    Public Function PerformDropdownselectByTextById(ByVal ElementName As String, ByVal ElementValue As String) As Integer

        On Error Resume Next

        Dim dropdown As IWebElement = driver.FindElement(By.Id(ElementName))

        Dim select_deductor As New SelectElement(dropdown)

        select_deductor.SelectByText(ElementValue)

        Return 0
    End Function

    ''' <summary>
    ''' Clicks the element with this id. Any failure is skipped, and 0 is returned either way.
    ''' </summary>
    Public Function PerformRadioClickById(ByVal ElementName As String) As Integer

        On Error Resume Next

        Dim button As IWebElement = driver.FindElement(By.Id(ElementName))

        button.Click()

        Return 0
    End Function
    ''' <summary>
    ''' Polls until the XPath element exists and is displayed. WebDriverWait ignores the not-found
    ''' exceptions by default and keeps polling, then throws a timeout to the caller after
    ''' timeoutSeconds.
    ''' </summary>
    Public Sub WaitForElementByXpath(xpath As String, timeoutSeconds As Integer)
        Dim wait = New WebDriverWait(driver, TimeSpan.FromSeconds(timeoutSeconds))
        wait.Until(Function(d) d.FindElement(By.XPath(xpath)).Displayed)
    End Sub
    Public Sub ClickByClass(className As String)
        Try
            Dim element = driver.FindElement(By.ClassName(className))
            element.Click()
        Catch ex As Exception
            ' Wraps the failure in a new exception that carries the class name and the original
            ' message. The original exception is not attached as InnerException.
            Throw New Exception("ClickByClass failed for class: " & className & " - " & ex.Message)
        End Try
    End Sub

    ''' <summary>
    ''' Clicks the first element with this name attribute. Any failure is skipped, and 0 is returned
    ''' either way.
    ''' </summary>
    Public Function PerformRadioClickByName(ByVal ElementName As String) As Integer

        On Error Resume Next

        Dim button As IWebElement = driver.FindElement(By.Name(ElementName))
        button.Click()
        Return 0
    End Function
    ''' <summary>
    ''' Calls Submit rather than Click, so the form that contains the element is submitted directly
    ''' without a click on the button itself.
    ''' </summary>
    Public Function PerformButtonClickById(ByVal ElementName As String) As Integer

        On Error Resume Next

        Dim button As IWebElement = driver.FindElement(By.Id(ElementName))

        button.Submit()

        Return 0
    End Function
    ''' <summary>
    ''' Ignores ElementName and always clicks the element whose id is btnSubmit.
    ''' </summary>
    Public Function PerformButtonClickByXpath(ByVal ElementName As String) As Integer

        ' btnSubmit
        On Error Resume Next

        Dim button As IWebElement = driver.FindElement(By.XPath(".//*[@id = 'btnSubmit']"))

        button.Click()

        Return 0
    End Function
    ''' <summary>
    ''' Submits the form that holds the first element with this name. Failures are skipped, and 0 is
    ''' returned either way.
    ''' </summary>
    Public Function PerformButtonClickByName(ByVal ElementName As String) As Integer

        On Error Resume Next

        Dim button As IWebElement = driver.FindElement(By.Name(ElementName))

        button.Submit()

        Return 0
    End Function
    ''' <summary>
    ''' Has no error handler, so a missing element or a blocked click throws to the caller.
    ''' </summary>
    Public Sub ClickByCssSelector(selector As String)
        Dim element As IWebElement = driver.FindElement(By.CssSelector(selector))
        element.Click()
    End Sub
    ''' <summary>
    ''' Returns 0 once the navigation call returns. On an exception it sets blnNothing and leaves
    ''' the Catch with the Integer default, which is also 0.
    ''' </summary>
    Public Function Navigate(ByVal Url As String) As Integer
        Try
            'Navigate the Browsers to a URL.These redirects are asynchronously executed & may not complete or error until after the Method Has Returned.
            driver.Navigate().GoToUrl(Url)
            Return 0
        Catch exc As Exception

            blnNothing = True

        End Try
    End Function
    ''' <summary>
    ''' driver is a RemoteWebDriver, which implements IJavaScriptExecutor, so the Nothing branch is
    ''' taken only when driver itself is Nothing. The result is always the default 0.
    ''' </summary>
    Public Function PerformScript(ByVal Script As String) As Integer

        On Error Resume Next

        Dim javascriptExecutor As IJavaScriptExecutor = driver
        If javascriptExecutor Is Nothing Then

            blnNothing = True
        Else
            javascriptExecutor.ExecuteScript(Script)
        End If
    End Function
    ''' <summary>
    ''' Returns True when the driver's SessionId is Nothing. Otherwise it falls off the end and
    ''' returns the Boolean default False, which callers read as "session alive". If driver is
    ''' Nothing, reading SessionId throws.
    ''' </summary>
    Public Function sessionchecker() As Boolean
        If driver.SessionId Is Nothing Then
            Return True
        End If

    End Function

    ''' <summary>
    ''' Returns the current address only after checking that the browser and driver processes are
    ''' running, so a closed window gives an empty string rather than a hang. The Chrome checks run
    ''' in this order: session id, chrome processes, chromedriver processes, a count of exactly 20,
    ''' then the application-cache flag.
    ''' </summary>
    Public Function Url() As String


        Try
            If browserName = "Chrome" Then

                Dim chromepro() As System.Diagnostics.Process
                Dim chromepro2() As System.Diagnostics.Process
                chromepro = System.Diagnostics.Process.GetProcessesByName("chrome")
                chromepro2 = System.Diagnostics.Process.GetProcessesByName("chromedriver")
                ' A missing session id is treated as a closed browser. This branch has no Return,
                ' so the caller gets Nothing rather than an empty string.
                If driver.SessionId Is Nothing Then
                    Call DisposeForDriver()
                    ''Added 24CEP
                    Dim blnCloseAgain As Boolean = DriverClose()
                    If blnCloseAgain = True Then

                    Else
                        driver.Quit()
                    End If

                ElseIf chromepro.Length = 0 Then
                    blnNothing = True
                    Call DisposeForDriver()
                    Return ""
                ElseIf chromepro2.Length = 0 Then
                    blnNothing = True
                    Return ""
                ElseIf chromepro.Length = 20 Then '' added for browser remaining
                    blnNothing = True
                    Return ""
                ElseIf driver.HasApplicationCache = False Then
                    Return driver.Url
                Else
                    Return ""
                End If
            ElseIf browserName = "FireFox" Then
                Dim firefoxpro() As System.Diagnostics.Process
                Dim firefoxpro2() As System.Diagnostics.Process
                firefoxpro = System.Diagnostics.Process.GetProcessesByName("firefox")
                firefoxpro2 = System.Diagnostics.Process.GetProcessesByName("geckodriver")
                If driver.SessionId Is Nothing Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf firefoxpro.Length = 0 Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf firefoxpro2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            ElseIf browserName = "Edge" Then
                Dim Edgepro() As System.Diagnostics.Process
                Dim Edgepro2() As System.Diagnostics.Process
                Edgepro = System.Diagnostics.Process.GetProcessesByName("msedge")
                Edgepro2 = System.Diagnostics.Process.GetProcessesByName("msedgedriver")
                If driver.SessionId Is Nothing Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf Edgepro.Length = 0 Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf Edgepro2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            ElseIf browserName = "IE" Then
                Dim iepro() As System.Diagnostics.Process
                Dim iepro2() As System.Diagnostics.Process
                iepro = System.Diagnostics.Process.GetProcessesByName("iexplore")
                iepro2 = System.Diagnostics.Process.GetProcessesByName("IEDriverServer")
                If driver.SessionId Is Nothing Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf iepro.Length = 0 Then
                    Call DisposeForDriver()
                    Return ""
                ElseIf iepro2.Length = 0 Then
                    Return ""
                Else
                    Return driver.Url
                End If
            Else
                ' Safari and any unrecognised browserName always get an empty string.
                Return ""
            End If


        Catch ex As Exception
            ' Any exception, such as a failed PageSource or Url read, leads to a dispose and an
            ' empty result. An exception raised inside DisposeForDriver here is not caught and
            ' escapes to the caller.
            Call DisposeForDriver()
            blnNothing = True
            Return ""
        End Try

    End Function


    ''' <summary>
    ''' Kills every chrome, firefox or iexplore process on the machine by name, including windows
    ''' this driver did not start. It neither calls Quit nor kills the driver executable. Edge and
    ''' Safari have no branch.
    ''' </summary>
    Public Sub QuitForDriver()

        On Error Resume Next

        'added for closing the processes
        If browserName = "Chrome" Then
            Dim chromepro() As System.Diagnostics.Process
            chromepro = System.Diagnostics.Process.GetProcessesByName("chrome")
            Dim pr2 As System.Diagnostics.Process
            For Each pr2 In chromepro

                pr2.Kill()

            Next

        ElseIf browserName = "FireFox" Then
            Dim firefoxpro() As System.Diagnostics.Process
            firefoxpro = System.Diagnostics.Process.GetProcessesByName("firefox")
            Dim pr2 As System.Diagnostics.Process
            For Each pr2 In firefoxpro

                pr2.Kill()

            Next
        ElseIf browserName = "IE" Then
            Dim iepro() As System.Diagnostics.Process
            iepro = System.Diagnostics.Process.GetProcessesByName("iexplore")

            Dim pr2 As System.Diagnostics.Process
            For Each pr2 In iepro

                pr2.Kill()

            Next
        End If
    End Sub


    ''' <summary>
    ''' Index 1 is the second element with this class. With only one match, the index fails, the
    ''' click is skipped, and 0 is returned.
    ''' </summary>
    Public Function ClickOnCssClassMul_Link(ByVal CssClass As String) As Integer

        On Error Resume Next

        Dim myElement As IWebElement = driver.FindElementsByClassName(CssClass)(1)
        myElement.Click()

        Return 0
    End Function

    ''' <summary>
    ''' Clicks the first element with this class name, unlike ClickOnCssClassMul_Link, which takes
    ''' the second.
    ''' </summary>
    Public Function ClickOnCssClassLink(ByVal CssClass As String) As Integer

        On Error Resume Next

        Dim myElement As IWebElement = driver.FindElementByClassName(CssClass)

        myElement.Click()

        Return 0
    End Function

    ''' <summary>
    ''' The parameter named Url holds a CSS selector, not an address.
    ''' </summary>
    Public Function PerformLinkByCssSelector(ByVal Url As String) As Integer


        On Error Resume Next
        Dim link As IWebElement = driver.FindElement(By.CssSelector(Url))

        If link Is Nothing Then
            blnNothing = True
        Else
            link.Click()
        End If

        Return 0

    End Function
    ''' <summary>
    ''' tab is a zero-based index into WindowHandles, so 0 is the window opened first. An index past
    ''' the last handle fails and no switch happens.
    ''' </summary>
    Public Function SwitchToTab(ByVal tab As Integer) As Integer

        On Error Resume Next
        Dim Element As String = driver.WindowHandles.Item(tab).ToString()

        If Element Is Nothing Then
            blnNothing = True
        Else
            driver.SwitchTo.Window(Element)
        End If

    End Function

    ''' <summary>
    ''' Returns the number of XPath matches, which is 0 when none match.
    ''' </summary>
    Public Function GetCountByxPath(ByVal Element As String) As Integer
        On Error Resume Next

        Dim result As IList(Of IWebElement) = driver.FindElements(By.XPath(Element))
        Return result.Count
    End Function

    ''' <summary>
    ''' True when the raw page HTML contains the message. The test runs on the source, so text
    ''' inside hidden elements also counts.
    ''' </summary>
    Public Function PageSource() As Boolean
        On Error Resume Next
        Dim Result As Boolean
        If driver.PageSource.Contains("No e-Filing records found.") = True Then Return True
        Return Result

    End Function
    ''' <summary>
    ''' Same source-text test as PageSource, here for the invalid-login message.
    ''' </summary>
    Public Function PageSource_OutStanding() As Boolean
        On Error Resume Next
        Dim Result As Boolean
        If driver.PageSource.Contains("User ID or Password is invalid.") = True Then Return True
        Return Result

    End Function


    ''' <summary>
    ''' Waits 300 ms, then searches the visible text of the body element, read through GetContent,
    ''' rather than the HTML source used by the PageSource helpers.
    ''' </summary>
    Public Function AadhaarLinked() As Boolean

        On Error Resume Next
        System.Threading.Thread.Sleep(300)
        Dim Result As Boolean
        If GetContent("body").ToString.Contains("is already linked to given Aadhaar") = True Then Return True

        Return Result

    End Function


    ''' <summary>
    ''' Returns the third match's text only when the XPath matches exactly three elements. With 2 or
    ''' 4 matches, it returns Nothing.
    ''' </summary>
    Public Function getInnerText(ByVal elementName As String) As String
        On Error Resume Next

        Dim collection As IList(Of IWebElement) = driver.FindElements(By.XPath(elementName))


        If collection.Count = 3 Then
            Return (collection(2).Text)
        End If
    End Function

    ''' <summary>
    ''' Returns the visible text of the first element with the given tag name. It is declared
    ''' without a return type, so callers receive an Object. A closed session or a missing element
    ''' gives Nothing.
    ''' </summary>
    Public Function GetContent(ByVal Body As String)

        On Error Resume Next
        If sessionchecker() = False Then
            Dim result As String

            result = driver.FindElementByTagName(Body).Text

            If result Is Nothing Then
                blnNothing = True
            Else
                Return result
            End If
        End If

    End Function
    ''' <summary>
    ''' Looks the XPath up twice and returns the text from the second lookup. On failure it returns
    ''' Nothing.
    ''' </summary>
    Public Function GetStringbyPath(ByVal xpathstring As String) As String

        On Error Resume Next
        Dim findelement As IWebElement = driver.FindElement(By.XPath(xpathstring))
        Dim result As String

        result = driver.FindElement(By.XPath(xpathstring)).Text
        Return result


    End Function
    ''' <summary>
    ''' Evaluates the XPath inside the page with document.evaluate and returns the first node's
    ''' innerText, or an empty string when nothing matches. The XPath is passed as a script
    ''' argument, so its quotes need no escaping.
    ''' </summary>
    Public Function GetTextByJS(ByVal xpath As String) As String
        Return driver.ExecuteScript(
        "var el=document.evaluate(arguments[0],document,null,XPathResult.FIRST_ORDERED_NODE_TYPE,null).singleNodeValue;" _
      & "return el ? el.innerText : '';", xpath).ToString
    End Function
    ''' <summary>
    ''' Runs the script on the current page and discards any value it returns. Errors reach the
    ''' caller.
    ''' </summary>
    Public Sub ExecuteJS(script As String)
        ' Execute JavaScript code on the current page
        driver.ExecuteScript(script)
    End Sub
    Public Sub ExecuteScript(script As String)


        ' TryCast gives Nothing only when driver is Nothing, and the next line then throws.
        Dim js As IJavaScriptExecutor = TryCast(driver, IJavaScriptExecutor)
        js.ExecuteScript(script)
    End Sub
    ''' <summary>
    ''' Clicks the XPath match and returns 0. If the click throws while the session is alive, three
    ''' overlay button paths are retried under cdk-overlay-5 instead of cdk-overlay-4, so span[3]
    ''' under overlay 4 becomes span[3] under overlay 5. blnNothing is then set for any path, and an
    ''' exception from the retry reaches the caller.
    ''' </summary>
    Public Function ClickByXpath(path As String) As Integer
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

    ''' <summary>
    ''' Works on the IWebDriver passed in rather than the driver field. It waits for the element to
    ''' be present, scrolls it to the centre, and waits until it is displayed and enabled. Then it
    ''' clicks, falling back to a JavaScript click on the same element if the normal click throws,
    ''' for example when the click is intercepted.
    ''' </summary>
    Public Sub RobustClickByXPath(underlyingDriver As IWebDriver, xpath As String, Optional timeoutSeconds As Integer = 15)
        Dim wait = New WebDriverWait(underlyingDriver, TimeSpan.FromSeconds(timeoutSeconds))
        Dim js = CType(underlyingDriver, IJavaScriptExecutor)

        ' 1) wait for presence + bring into view
        Dim el As IWebElement = wait.Until(Function(d) d.FindElement(By.XPath(xpath)))
        js.ExecuteScript("arguments[0].scrollIntoView({block: 'center', inline: 'center'});", el)
        ' A short pause lets the scroll finish before the visibility check and the click.
        System.Threading.Thread.Sleep(300)

        ' 2) wait for displayed & enabled
        wait.Until(Function(d)
                       Try
                           Dim target As IWebElement = d.FindElement(By.XPath(xpath))
                           ' A lookup error inside the lambda counts as not ready, so the wait
                           ' keeps polling instead of failing on the first miss.
                           Return target.Displayed AndAlso target.Enabled
                       Catch
                           Return False
                       End Try
                   End Function)

        ' 3) attempt a normal click, fallback to JS click on failure
        Try
            el.Click()
        Catch ex As Exception
            js.ExecuteScript("arguments[0].click();", el)
        End Try
    End Sub

    ''' <summary>
    ''' The driver parameter shadows the field, so this acts on whatever driver the caller passes.
    ''' One script scrolls the element into view, fires mousedown and mouseup, then calls click.
    ''' This reaches listeners on those mouse events without a WebDriver click.
    ''' </summary>
    Public Sub ForceClickByXpath(driver As IWebDriver, xpath As String)
        Dim el As IWebElement = driver.FindElement(By.XPath(xpath))
        Dim js As IJavaScriptExecutor = CType(driver, IJavaScriptExecutor)
        js.ExecuteScript("arguments[0].scrollIntoView({block:'center'});" &
                     "arguments[0].dispatchEvent(new MouseEvent('mousedown',{bubbles:true}));" &
                     "arguments[0].dispatchEvent(new MouseEvent('mouseup',{bubbles:true}));" &
                     "arguments[0].click();", el)
    End Sub

    ''' <summary>
    ''' Sends a single Backspace to the element with this id. A missing element is skipped.
    ''' </summary>
    Public Sub BackspaceKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.Id(elementName))
        myElement.SendKeys(Keys.Backspace)
    End Sub
    ''' <summary>
    ''' True when either message appears in the page source; otherwise the function ends without a
    ''' Return and gives False. Or evaluates both sides, so PageSource is read twice.
    ''' </summary>
    Public Function DemandStatus() As Boolean
        On Error Resume Next

        If driver.PageSource.Contains("No Pending Actions Found") = True Or driver.PageSource.Contains("You have ITR(s) pending for verification") = True Then
            Return True
        Else


        End If

    End Function


    ''' <summary>
    ''' True when the page source contains the bank-account prompt; otherwise it falls through to
    ''' False.
    ''' </summary>
    Public Function PrevalidateBankAccount() As Boolean
        On Error Resume Next

        If driver.PageSource.Contains("Prevalidate your Bank Account") = True Then
            Return True

        Else


        End If

    End Function
    ''' <summary>
    ''' Reads items li[1] to li[34] of the list under DocumentTypesSub_chosen and clicks each one
    ''' whose text equals Value2Check. ElementName is ignored, and positions past the real list
    ''' length fail quietly under the handler.
    ''' </summary>
    Public Function clickinnerelement(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        ' old working dont change at th
        Dim retVal As Integer

        On Error Resume Next
        Dim i As Short

        For i = 1 To 34
            Dim strtext As String = driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" + i.ToString() + "]")).Text
            If (strtext = Value2Check) Then
                driver.FindElement(By.XPath("//*[@id='DocumentTypesSub_chosen']/div/ul/li[" + i.ToString() + "]")).Click()

            End If

        Next
        Return retVal
    End Function
    ''' <summary>
    ''' Same scan as clickinnerelement, but over li[1] to li[36] of the list under
    ''' DocumentSubs_chosen.
    ''' </summary>
    Public Function clickinnerelement2(ByVal ElementName As String, ByVal Value2Check As String) As Integer
        ' old working dont change at th
        Dim retVal As Integer

        On Error Resume Next
        Dim i As Short

        For i = 1 To 36
            Dim strtext As String = driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" + i.ToString() + "]")).Text
            If (strtext = Value2Check) Then
                driver.FindElement(By.XPath("//*[@id='DocumentSubs_chosen']/div/ul/li[" + i.ToString() + "]")).Click()

            End If

        Next
        Return retVal



    End Function
    ''' <summary>
    ''' Returns the text of the first XPath match. With no matches, result(0) fails and Nothing is
    ''' returned.
    ''' </summary>
    Public Function GetArrayByxPath(ByVal Element As String) As String

        On Error Resume Next
        Dim result As IList(Of IWebElement) = driver.FindElements(By.XPath(Element))

        Return result(0).Text
    End Function

    ''' <summary>
    ''' True when the mandatory-field message appears anywhere in the page source.
    ''' </summary>
    Public Function PageSource_TextField() As Boolean
        On Error Resume Next
        Dim Result As Boolean
        If driver.PageSource.Contains("This is a Mandatory Field.") = True Then Return True
        Return Result

    End Function
    ''' <summary>
    ''' True when the given phrase appears anywhere in the page source, including inside markup.
    ''' </summary>
    Public Function PageSource_disable() As Boolean
        On Error Resume Next
        Dim Result As Boolean
        If driver.PageSource.Contains("Individual taxpayer") = True Then Return True
        Return Result

    End Function
    ''' <summary>
    ''' The word disabled matches anywhere in the HTML, including a disabled attribute on any
    ''' element of the page.
    ''' </summary>
    Public Function PageSource_disblecont() As Boolean
        On Error Resume Next
        Dim Result As Boolean
        If driver.PageSource.Contains("disabled") = True Then Return True
        Return Result

    End Function

    ''' <summary>
    ''' Sends Enter through WebDriver to the element with this id, so unlike SelectAndSendEnterkey
    ''' the browser does not need desktop focus.
    ''' </summary>
    Public Sub EnterKeyFire(ByVal elementName As String)
        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.Id(elementName))
        If (myElement Is Nothing) Then
            blnNothing = True
        Else
            myElement.SendKeys(Keys.Enter)
        End If

    End Sub

    ''' <summary>
    ''' elementName is a tag name, such as "body". Enter goes to the first element with that tag.
    ''' </summary>
    Public Sub Sendkeys(ByVal elementName As String)
        On Error Resume Next
        Dim myElement As IWebElement = driver.FindElement(By.TagName(elementName))
        If (myElement Is Nothing) Then
            blnNothing = True
        Else
            myElement.SendKeys(Keys.Enter)
        End If

    End Sub

    ''' <summary>
    ''' True when the page source contains "No Match Found"; otherwise it ends with the Boolean
    ''' default False.
    ''' </summary>
    Public Function nomatchfound() As Boolean
        On Error Resume Next

        If driver.PageSource.Contains("No Match Found") = True Then
            Return True
        Else

        End If
    End Function


    ''' <summary>
    ''' Selects by visible text in a dropdown found by XPath. The XPath must point at the select
    ''' element itself.
    ''' </summary>
    Public Function PerformDropdownselectByTextByXPath(ByVal ElementName As String, ByVal ElementValue As String) As Integer

        On Error Resume Next

        Dim dropdown As IWebElement = driver.FindElement(By.XPath(ElementName))

        Dim select_deductor As New SelectElement(dropdown)

        select_deductor.SelectByText(ElementValue)

        Return 0
    End Function
    ''' <summary>
    ''' Compares the whole page source with a fixed message and returns True only on an exact match.
    ''' There is no handler, so on a dead session the exception reaches the caller; in Url that
    ''' lands in its Catch.
    ''' </summary>
    Public Function DriverClose() As Boolean
        Dim blnStatus As Boolean = False
        If driver.PageSource = "Function evaluation disabled because a previous function evaluation timed out. You must continue execution to reenable function evaluation." Then
            blnStatus = True
        End If
        Return blnStatus
    End Function
End Class
