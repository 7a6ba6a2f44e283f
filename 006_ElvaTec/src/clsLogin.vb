' Drives a browser through the e-filing portal using the DriverforAutomation wrapper. It signs in
' with the PAN and password fields, then either walks the menus to the offline return upload page
' and attaches strXMLFile, or walks to the Authorised Partners list. Callers set the public fields
' before calling either public sub, and each of those subs creates its own driver. A private chain
' parses return tables with HtmlAgilityPack and stores the row matching strAY as key/value pairs
' written to ReturnFileDetails.xml. It then downloads the acknowledgement, which a
' FileSystemWatcher handler moves into a ReturnAck folder.
Imports System.IO
Imports System.Threading
Imports OpenQA.Selenium
Imports HtmlAgilityPack

Public Class clsLogin
    Public strPAN As String
    Public strPWD As String
    Public strAY As String
    Public strITR As String
    Public strWebBrowser As String
    Public strTask As String
    Public strAuditedAssPAN As String
    Public strAuditorPAN As String
    Public strAckNo As String
    Public strXMLFile As String

    ''' <summary>
    ''' Names the saved acknowledgement PDF and is stored as the AssesseeNo setting.
    ''' </summary>
    Public intAssesseeNo As Int64

    ''' <summary>
    ''' Holds the assembly's file path, including the file name, until DownloadAck replaces it with
    ''' that file's folder; ReturnFileDetails.xml and ReturnAck are built from whichever value it
    ''' holds at the time.
    ''' </summary>
    Dim strAppPath As String = System.Reflection.Assembly.GetExecutingAssembly().Location
    Dim driver As DriverforAutomation
    Dim dsReturnFileDetails As New DataSet
    ''' <summary>
    ''' Created afresh by each DownloadAck call.
    ''' </summary>
    Dim fswTDS As FileSystemWatcher

    Public Sub New()

    End Sub
    ''' <summary>
    ''' Ends at the attach-file step. Each wait loop leaves the sub silently, raising no error, if
    ''' the browser closes or the URL goes empty; at sign-in it also leaves on a missing-PAN,
    ''' Aadhaar OTP, locked or deactivated message.
    ''' </summary>
    Public Sub DIT_Upload_Return()
        Dim url As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        ' Shadows the class-level driver field, so this instance lives only in this sub.
        Dim driver As New DriverforAutomation(strWebBrowser)

        Thread.Sleep(1000)
        driver.Navigate(url)
        driver.WaitForElementById("panAdhaarUserId", 30)
        Thread.Sleep(100)
        driver.ClickById("panAdhaarUserId")
        driver.PerformsendKeysById("panAdhaarUserId", strPAN)
        driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        ' Polls with no pause and no time limit, re-reading the body text on every check, so the
        ' loop ends only on a URL match or one of these exits.
        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString.Contains("PAN does not exist") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString.Contains("OTP on mobile number registered with Aadhaar") Then
                Exit Sub
            End If

            If driver.GetContent("body").ToString.Contains("Your e-filing account has been locked") Then
                Exit Sub
            End If
            If driver.GetContent("body").ToString.Contains("Your e-filing account has been deactivated") Then
                Exit Sub
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
        Loop Until driver.Url.Contains("password")

        driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        Thread.Sleep(500)
        driver.PerformsendKeysById("loginPasswordField", strPWD)
        Thread.Sleep(1500)
        driver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)

        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
        Loop Until driver.Url.Contains("dashboard")

        Thread.Sleep(300)
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(600)
        driver.ClickByXpath("//*[@id='e-File']/span")
        Thread.Sleep(400)
        ' These absolute /html/body/div[2]/... paths address whatever overlay panel the previous
        ' click opened, so the same path can mean different menus at different steps.
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[1]/span/div/button/span")
        Thread.Sleep(400)
        driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button")

        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If

            If driver.Url = "" Then
                Exit Sub
            End If

        Loop Until driver.Url.Contains("fileIncomeTaxReturn")

        Thread.Sleep(400)
        driver.ClickByXpath("//*[@id='filterStyleForChip myPanelClassItr']/div/div[2]")
        Thread.Sleep(400)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]")
        Thread.Sleep(400)
        driver.ClickByXpath("//*[@id='mat-radio-3']/label")
        Thread.Sleep(300)
        driver.ClickByXpath("//*[@id='myPanelClassItr']")
        Thread.Sleep(500)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
        Thread.Sleep(500)
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(500)
        driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-return/div/div[3]/div[1]/mat-card/form/div/div[2]/form/div/div[2]/div/mat-form-field/div/div[1]/div[3]/mat-select/div")
        Thread.Sleep(400)
        ' ITR-n maps to mat-option[n+1]; for example, ITR-3 clicks option 4. A value outside ITR-1
        ' to ITR-7 matches no case, so no form is chosen and the flow goes straight on to the
        ' continue button.
        Select Case strITR
            Case "ITR-1"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
            Case "ITR-2"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
            Case "ITR-3"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
            Case "ITR-4"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[5]/span")
            Case "ITR-5"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]/span")
            Case "ITR-6"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[7]/span")
            Case "ITR-7"
                driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[8]/span")
        End Select

        driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-return/app-itr-online-offline-selection/div/div/mat-card/mat-card-content/div[2]/button")
        Thread.Sleep(200)

        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
        Loop Until driver.Url.Contains("offlineJsonSubmission")
        Thread.Sleep(200)
        ' Sends the file path as keys to the attach element, the usual Selenium way to feed a file
        ' input; the sub returns without submitting.
        driver.PerformXPathSendKey("//*[@id='attachFileButton']", strXMLFile)

    End Sub
    ''' <summary>
    ''' Same sign-in as DIT_Upload_Return, but it checks no account messages. It ends on the
    ''' Authorised Partners page.
    ''' </summary>
    Public Sub FinancialDesktopLogin()
        Dim url As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        Dim driver As New DriverforAutomation(strWebBrowser)
        Thread.Sleep(400)
        driver.Navigate(url)
        Thread.Sleep(400)
        driver.WaitForElementById("panAdhaarUserId", 30)
        Thread.Sleep(100)
        driver.ClickById("panAdhaarUserId")
        driver.PerformsendKeysById("panAdhaarUserId", strPAN)
        driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        ' Only closure or an empty URL ends this wait early, so a rejected PAN leaves it polling.
        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
        Loop Until driver.Url.Contains("password")

        driver.ClickByXpath("//*[@id='passwordCheckBox']/div/div")
        Thread.Sleep(500)
        driver.PerformsendKeysById("loginPasswordField", strPWD)
        Thread.Sleep(1500)
        driver.SelectAndSendEnterkey("loginPasswordField")
        Thread.Sleep(500)

        Do
            If driver.DriverClose = True Then
                Exit Sub
            End If
            If driver.Url = "" Then
                Exit Sub
            End If
        Loop Until driver.Url.Contains("dashboard")

        Thread.Sleep(300)
        driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Thread.Sleep(600)
        driver.ClickByXpath("//*[@id='Authorised Partners']/span")
        Thread.Sleep(400)
        driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button/span")
        Thread.Sleep(400)
        ' Returns right after this click without waiting for the list page to load.
        driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-my-ca-dashboard/div/app-my-ca-list/div/div[1]/div[2]/button")
    End Sub


    ''' <summary>
    ''' Builds the two-column table that AddUpdateApplicationSetting reads as Tables(0), so it must
    ''' run before any setting is stored; a second call adds another table with the same name, which
    ''' DataSet rejects.
    ''' </summary>
    Private Sub CreateApplicationSetting()
        Dim dtRet As New DataTable("ReturnFileDetails")
        Dim dcCol As DataColumn

        dcCol = New DataColumn("KeyName")
        dtRet.Columns.Add(dcCol)

        dcCol = New DataColumn("KeyValue")
        dtRet.Columns.Add(dcCol)

        dsReturnFileDetails.Tables.Add(dtRet)
    End Sub
    ''' <summary>
    ''' Upserts a key: an existing KeyName row gets the new value, otherwise a row is appended. The
    ''' whole DataSet is rewritten to disk on every call, so each matched return row causes eight
    ''' writes.
    ''' </summary>
    Private Sub AddUpdateApplicationSetting(ByVal KeyName As String, ByVal KeyValue As String)
        Dim dtReturn As DataTable
        Dim intRowCount As Int16

        dtReturn = dsReturnFileDetails.Tables(0)

        intRowCount = dtReturn.Rows.Count

        ' The key is placed between single quotes inside a DataTable filter expression.
        If dtReturn.Select("KeyName = '" & KeyName & "'").Length > 0 Then
            dtReturn.Select("KeyName = '" & KeyName & "'")(0)("KeyValue") = KeyValue
        Else
            intRowCount = intRowCount
            dtReturn.Rows.Add(dtReturn.NewRow)
            ' intRowCount was read before Rows.Add, so it is the new row's index; with 3 rows, the
            ' new row is Rows(3).
            dtReturn.Rows(intRowCount)(0) = KeyName
            dtReturn.Rows(intRowCount)(1) = KeyValue
        End If

        dsReturnFileDetails.WriteXml(strAppPath & "\" & "ReturnFileDetails.xml")
    End Sub
    ''' <summary>
    ''' Flattens the td cells of every table on the page into one list, then cuts it into
    ''' consecutive groups of intDiv cells, each treated as one return row. DownloadAck runs
    ''' afterwards whether or not any table was found.
    ''' </summary>
    Private Sub ReturnFileTableDataExtract(ByVal driver As DriverforAutomation, ByVal intDiv As Int16, ByVal intAss As Int32)
        If driver.PageSource = True Then
            Exit Sub
        End If
        If driver.CheckForControlByTagName("table") Then
            Dim tables As IList(Of IWebElement) = driver.GetHtmlDocuments("table")
            If tables IsNot Nothing Then
                For Each table As IWebElement In tables
                    Dim tableHtml As String = driver.GetHtmlDocumentFromMulti(table)
                    Dim doc As New HtmlDocument()
                    If Not IsNothing(tableHtml) Then
                        doc.LoadHtml(tableHtml)
                    End If


                    Dim listToFillFromTable As New List(Of String)()

                    ' Selecting //tr/td from the root gathers data cells from all rows, so header
                    ' rows built from th cells add nothing.
                    Dim rows = doc.DocumentNode.SelectNodes("//tr/td")

                    If rows IsNot Nothing Then
                        For Each row As HtmlNode In rows
                            ' This tests the table's total cell count, not the row: a table with
                            ' fewer than intDiv cells contributes none, otherwise all its cells
                            ' are kept.
                            If (rows.Count >= intDiv) Then
                                listToFillFromTable.Add(row.InnerText)
                            End If
                        Next
                    End If
                    Dim intIndex As Int32
                    intIndex = 0
                    ' If the cell count is not a multiple of intDiv, nine columns are assumed
                    ' instead. For example, 27 cells with intDiv 8 leaves remainder 3, so intDiv
                    ' becomes 9 and the table splits into 3 groups. The change carries over to
                    ' later tables in the same call.
                    If listToFillFromTable.Count Mod intDiv <> 0 Then
                        intDiv = 9
                    End If
                    ' / is floating division here; the loop converts the bound to an integer.
                    For cnt As Int32 = 1 To (listToFillFromTable.Count / intDiv)
                        Dim listToDiv As New List(Of String)()
                        For IndCnt As Int16 = 0 To intDiv - 1
                            listToDiv.Add(listToFillFromTable(intIndex + IndCnt))
                        Next
                        PopulateReturnDetails(listToDiv, intDiv, intAss)
                        intIndex = intIndex + intDiv
                    Next
                Next
            End If
        End If
        DownloadAck(driver)
    End Sub
    Private Sub PopulateReturnDetails(ByVal list As List(Of String), ByVal intDiv As Int16, ByVal intAss As Int32)
        ' A group is used only when cells 1 to 4 are non-blank and cell 1 equals strAY. Cell 2 is
        ' read as the form, 3 as the filing date, 4 as the type and 5 as the section. And does not
        ' short-circuit, so every index tested must exist.
        If list(1).Trim <> "" And list(2).Trim <> "" And list(3).Trim <> "" And list(4).Trim <> "" Then

            If list(2).Trim <> "" And list(1).Trim = strAY Then

                AddUpdateApplicationSetting("AssesseeNo", intAssesseeNo)
                AddUpdateApplicationSetting("AY", list(1).Trim)
                AddUpdateApplicationSetting("FilledOn", list(3).Trim)
                AddUpdateApplicationSetting("ITR", list(2).Trim)
                AddUpdateApplicationSetting("Type", list(4).Trim)
                AddUpdateApplicationSetting("RetSec", list(5).Trim)
                ' Nine-cell rows hold the acknowledgement number in cell 7 and the status in cell
                ' 8; other widths use cells 6 and 7. strAckNo keeps the last matching row's number
                ' for DownloadAck.
                If intDiv = 9 Then
                    AddUpdateApplicationSetting("AckNo", list(7).Trim)
                    strAckNo = list(7).Trim
                    AddUpdateApplicationSetting("status", list(8).Trim)
                Else
                    AddUpdateApplicationSetting("AckNo", list(6).Trim)
                    strAckNo = list(6).Trim
                    AddUpdateApplicationSetting("status", list(7).Trim)
                End If
            End If
        End If
    End Sub
    Private Sub DownloadAck(ByVal driver As DriverforAutomation)
        ' An unset (Nothing) strAckNo also equals "" in VB. With no matching row, the sub exits
        ' here, so nothing is downloaded and DisposeForDriver is not called.
        If strAckNo = "" Then
            Exit Sub
        End If
        Dim dwnPath As String
        ' Finds the downloads folder by replacing Favorites with Downloads in the Favorites folder
        ' path. If that folder does not exist, the watcher's Path is left unset.
        dwnPath = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        dwnPath = dwnPath.Replace("Favorites", "Downloads")

        fswTDS = New FileSystemWatcher
        If IO.Directory.Exists(dwnPath) Then
            fswTDS.Path = dwnPath
        End If

        ' The watcher is armed before the clicks that trigger the download, so the handler can see
        ' the new file.
        AddHandler fswTDS.Created, AddressOf fswTDS_OnCreated
        fswTDS.EnableRaisingEvents = True

        ' Opens the table link containing strAckNo, then the Acknowledgement link. The 3-second
        ' pause is the only wait for the handler before the driver is disposed.
        driver.PerformXPathWithContentCheck("//TABLE/TBODY/TR[@class]/TD/A", strAckNo)
        Thread.Sleep(1000)
        driver.ClickElementFromMultiContains("[href*='ViewMyDetails.html']", "Acknowledgement")
        Thread.Sleep(3000)

        driver.DisposeForDriver()
        ' From here on strAppPath is the assembly's folder, and it stays so for later calls.
        Dim fiApp As New FileInfo(strAppPath)
        strAppPath = fiApp.DirectoryName
        Dim dirTemp As New DirectoryInfo(strAppPath & "\ReturnAck")
        ' DirectoryInfo.GetFiles throws if ReturnAck does not exist yet.
        For Each fiFile As FileInfo In dirTemp.GetFiles
            fiFile.Delete()
        Next
        RemoveHandler fswTDS.Created, AddressOf fswTDS_OnCreated
    End Sub
    ''' <summary>
    ''' Runs on a watcher thread for any file created in the downloads folder, not only PDFs.
    ''' </summary>
    Private Sub fswTDS_OnCreated(ByVal sender As Object, ByVal e As FileSystemEventArgs)

        Dim dwnPath, strPath, strDestPAth As String
        dwnPath = Environment.GetFolderPath(Environment.SpecialFolder.Favorites)
        dwnPath = dwnPath.Replace("Favorites", "Downloads")
        strPath = dwnPath & "\"
        Dim strFullPathofNewReturn As String = ""

        ' The pause gives the browser time to finish writing the file before the folder is
        ' scanned.
        Thread.Sleep(1000)

        Dim dir As New DirectoryInfo(strPath)
        Dim fis As FileInfo() = dir.GetFiles("*.pdf")
        ' The loop keeps only the last PDF GetFiles returns, not necessarily the file that raised
        ' the event, and GetFiles gives no fixed order.
        For Each file1 As FileInfo In fis
            strFullPathofNewReturn = Path.GetFullPath(file1.FullName)
        Next

        If strFullPathofNewReturn.EndsWith("_ITRV.pdf") Or strFullPathofNewReturn.EndsWith("_Acknowledgement.pdf") Then
            Dim strFile As String = ""
            ' Builds the expected name from the six characters at positions 4 to 9 of strPAN,
            ' framed by XXX and X. A PAN shorter than nine characters makes Substring throw.
            strFile = "XXX" & strPAN.Substring(3, 6) & "X_Acknowledgement.pdf"

            If strFullPathofNewReturn.Contains(strFile) Then
                If Directory.Exists(strAppPath & "\ReturnAck\") Then

                Else
                    Directory.CreateDirectory(strAppPath & "\ReturnAck\")

                End If
                ' The target name is the assessee number, a space and strAY, with a .pdf
                ' extension, inside ReturnAck.
                strDestPAth = Trim((strAppPath & "\ReturnAck\" & intAssesseeNo.ToString & " " & strAY.ToString & ".pdf"))

                ' The older copy is deleted first because File.Move fails when the destination
                ' already exists.
                If System.IO.File.Exists(strDestPAth) Then
                    System.IO.File.Delete(strDestPAth)
                End If


                System.IO.File.Move(strFullPathofNewReturn, strDestPAth)
                If System.IO.File.Exists(strFullPathofNewReturn) Then
                    Thread.Sleep(1000)
                    System.IO.File.Delete(strFullPathofNewReturn)
                End If
            End If
        End If

    End Sub
End Class
