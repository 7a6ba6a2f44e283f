Imports System.Reflection
Imports OpenQA.Selenium
Imports Xunit

''' <summary>
''' DriverforAutomation's sign-in steps (wait for the PAN box, type into it, click through, attach a file, read
''' the page's message) on a local page in Debian's chromium, started as "Chrome" the way clsLogin does: the
''' driver is looked up as chromedriver.exe in the working folder, here a link to /usr/bin/chromedriver. The
''' browser needs a display: an Xvfb of the test's own is started when none is set; it ends when the test
''' process, and with it its input, closes.
''' </summary>
Public Class DriverTests
    Implements IDisposable

    Private ReadOnly dir As String = Path.Combine(Path.GetTempPath(), "et006_" & Guid.NewGuid().ToString("N"))
    Private Shared xvfb As Process

    Shared Sub New()
        If Environment.GetEnvironmentVariable("DISPLAY") = "" Then
            xvfb = Process.Start(New ProcessStartInfo("sh", "-c ""Xvfb -displayfd 1 -screen 0 1024x768x24 -nolisten tcp & read x; kill $!""") With {.UseShellExecute = False, .RedirectStandardOutput = True, .RedirectStandardInput = True})
            Environment.SetEnvironmentVariable("DISPLAY", ":" & xvfb.StandardOutput.ReadLine().Trim())
        End If
    End Sub

    Public Sub New()
        Directory.CreateDirectory(dir)
        Process.Start("ln", "-s /usr/bin/chromedriver """ & Path.Combine(dir, "chromedriver.exe") & """").WaitForExit()
        File.WriteAllText(Path.Combine(dir, "login.html"),
            "<html><body><input id='panAdhaarUserId'><div id='step'><button onclick=""document.getElementById('msg').textContent='PAN ' + document.getElementById('panAdhaarUserId').value"">Continue</button></div>" &
            "<input type='file' id='attachFileButton' onchange=""document.getElementById('file').textContent=this.files[0].name""><p id='file'></p><strong id='msg'></strong></body></html>")
        File.WriteAllText(Path.Combine(dir, "return.json"), "{}")
    End Sub

    Public Sub Dispose() Implements IDisposable.Dispose
        Directory.Delete(dir, True)
    End Sub

    <Fact>
    Public Sub SignInStepsDriveThePage()
        Dim cwd As String = Environment.CurrentDirectory
        Environment.CurrentDirectory = dir
        Dim driver As New ElvaTec.DriverforAutomation("Chrome")
        Environment.CurrentDirectory = cwd
        Try
            driver.Navigate("file://" & Path.Combine(dir, "login.html"))
            driver.WaitForElementById("panAdhaarUserId", 30)
            driver.ClickById("panAdhaarUserId")
            driver.PerformsendKeysById("panAdhaarUserId", "ABCDE1234F")
            driver.ClickByXpath("//*[@id='step']/button")
            driver.PerformXPathSendKey("//*[@id='attachFileButton']", Path.Combine(dir, "return.json"))

            Assert.Equal("PAN ABCDE1234F", driver.GetContent("body"))
            Assert.Equal("return.json", driver.GetStringbyPath("//*[@id='file']"))
            Assert.True(driver.CheckForControlByXpath("//*[@id='step']"))
            Assert.False(driver.CheckForControlByXpath("//*[@id='passwordCheckBox']"))
        Finally
            CType(GetType(ElvaTec.DriverforAutomation).GetField("driver", BindingFlags.Instance Or BindingFlags.NonPublic).GetValue(driver), IWebDriver).Quit()
        End Try
    End Sub

End Class
