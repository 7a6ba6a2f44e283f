' Automates filing of the Form 10E relief claim on the income tax e-filing portal by driving a
' browser through login, navigation and the form wizard, typing values taken from the assessee
' table and the annexure grids. The form's annexure fields are also recomputed as the user edits
' them. Upload10E runs as one long sequence in which each step clicks or types and then polls the
' page (URL, body text or an element's inner text) until the next screen appears, calling
' Application.DoEvents so the form stays responsive. The TextChanged and Change handlers feed one
' another, because setting one computed textbox raises the handler that fills the next.
Imports System.IO
Imports System.Net.Mail
Imports System.Data.SqlClient
Imports System.Security.Cryptography
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType

Partial Public Class frmForm10E
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Drives the whole upload in a fixed order: login, dashboard, form search, year selection,
    ''' instructions, then the arrears wizard. dtAssessee must hold at least one row, because row 0
    ''' supplies the PAN and password, and sprAnnexureI and sprTable must already hold the figures
    ''' to send. The wait loops have no time limit and run until their marker appears or an exit
    ''' check fires. The driver is disposed only when the last row has been entered, because every
    ''' early Return skips the final cleanup.
    ''' </summary>
    Private Sub Upload10E()
        ' The flag is reset here, and no line in this method sets it to True. The wait loops watch
        ' for it to change while DoEvents lets the form's other events run.
        blnChromeNothing = False

        Dim strLoginUrl As String = "https://eportal.incometax.gov.in/iec/foservices/#/login"

        'open chrome and navigate
        Dim Driver As New DriverforAutomation("Chrome")
        ' The DoEvents call after navigation lets the form repaint before the fixed sleeps and the
        ' first typing step.
        Driver.Navigate(strLoginUrl)
        Application.DoEvents()

        'Login Stage 1
        Threading.Thread.Sleep(400)
        ' The first login screen takes only the user id, which is the PAN from row 0 of
        ' dtAssessee. The button click below then moves the portal to its password page.
        Driver.PerformsendKeysById("panAdhaarUserId", dtAssessee.Rows(0).Item("PAN").ToString)

        Driver.ClickByXpath("//*[@id='maincontentid']/app-login/div/app-login-page/div/div[2]/div[1]/div[2]/button")

        'Login Stage 2
        Do While Driver.Url.Contains("password") = False
            If blnChromeNothing = True Then
                Return
            End If
            ' An empty URL is treated as the browser having gone away, so the sequence stops
            ' instead of polling forever.
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop

        ' The checkbox must be ticked before the password field accepts input. The sleeps give the
        ' page time to react between steps.
        Driver.ClickByXpath("//*[@id='passwordCheckBox']/label/div")
        Threading.Thread.Sleep(300)
        Driver.PerformsendKeysById("loginPasswordField", dtAssessee.Rows(0).Item("eFilePwd").ToString)
        Threading.Thread.Sleep(1500)
        ' Submitting with Enter on the password field sends the login. The next loop waits until
        ' the URL reaches the dashboard.
        Driver.SelectAndSendEnterkey("loginPasswordField")
        Threading.Thread.Sleep(500)

        'navigatte efiling portal home page
        Do While Driver.Url.Contains("dashboard") = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
            ' While waiting for the dashboard, two interruptions are dismissed on each pass. The
            ' duplicate-session popup is answered with its second button, and the welcome screen
            ' with its first button.
            If Driver.GetContent("body").ToString().Contains("session is currently active") Then
                Driver.ClickByXpath("//*[@id='loginMaxAttemptsPopup']/div/div/div[3]/button[2]")
            End If

            If Driver.Url.Contains("welcomeScreen") Then
                Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard-welcome-screen/div/div/button[1]")
            End If
        Loop

        Threading.Thread.Sleep(100)
        ' The dashboard shows "Loading" text while it fetches data, so clicks are held until that
        ' text is gone. DriverClose returning True also ends the upload.
        Do While Driver.GetContent("body").ToString().Contains("Loading") = True
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()

            If Driver.DriverClose() = True Then
                Return
            End If
        Loop

        ' Scrolling to the top makes sure the navigation bar is in view. The nav item is then
        ' opened, and two overlay menu entries are clicked in turn to reach the file-forms page.
        Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Threading.Thread.Sleep(500)
        Driver.PerformLinkByCssSelector("#navBar-\ 1")
        Threading.Thread.Sleep(500)
        Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div/button/span")
        Threading.Thread.Sleep(500)
        Driver.ClickByXpath("/html/body/div[2]/div[3]/div/div/div/span[1]/span/button/span")


        Do While Driver.Url.Contains("fileIncomeTaxForm") = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        'Stage 1 Click File Income Tax
        Do While Driver.GetContent("body").ToString().Contains("Loading") = True
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()

            If Driver.DriverClose() = True Then
                Return
            End If
        Loop
        Threading.Thread.Sleep(200)
        ' Typing the form name into the search box and pressing Enter filters the forms list. The
        ' click after that switches to the second tab, where the matching card appears.
        Driver.PerformsendKeysById("search-form", "Form 10E")
        Driver.EnterKeyFire("search-form")
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[2]")

        Threading.Thread.Sleep(300)
        ' Both clicks aim at the first card in the second tab body, once by absolute path and once
        ' by the tab content id. Either one opening it moves the URL to selectForm.
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/div/mat-card/div/mat-tab-group/div/mat-tab-body[2]/div/div/div/mat-card/div[2]/div/mat-card/mat-card-content/div")
        Driver.ClickByXpath("//*[@id='mat-tab-content-1-1']/div/div/div/mat-card/div[2]/div/mat-card/mat-card-content/div")
        Do While Driver.Url.Contains("selectForm") = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop

        'Stage 3 Click AY dropdown option
        Do While Driver.GetContent("body").ToString().Contains("Loading") = True
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()

            If Driver.DriverClose() = True Then
                Return
            End If
        Loop

        ' Opens the assessment-year dropdown. The next lines choose its option by matching strAY.
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/form/mat-card/div[3]/div/div/mat-form-field/div/div[1]/div[3]/mat-select/div")
        Threading.Thread.Sleep(100)

        ' strAY maps to the first or second option of the list. Any other value leaves the
        ' dropdown unchosen, and the continue click then proceeds without a selected year.
        If strAY = "2023-24" Then
            Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]/span")
        ElseIf strAY = "2022-23" Then
            Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
        End If

        Threading.Thread.Sleep(100)
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
        Threading.Thread.Sleep(300)
        ' Polls PageSource_disblecont until it returns True before the continue button is clicked
        ' again.
        Do While Driver.PageSource_disblecont() = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
        'Stage 3 Click Continue button
        Driver.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-file-income-tax-forms/app-select-form-details/div[3]/div[1]/div[3]/div[2]/button")
        ' Waits for the instruction screen and its Loading text to clear. The start button is then
        ' clicked, and the loop after that waits for the form's own route.
        Do While Driver.Url.Contains("instructionScreen") = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop

        'Stage 4 Click Start button
        Do While Driver.GetContent("body").ToString().Contains("Loading") = True
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()

            If Driver.DriverClose() = True Then
                Return
            End If
        Loop
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-instruction-screen/div/div[1]/div/div[1]/div[3]/div[2]/button")
        Do While Driver.Url.Contains("simple-forms-2/F10E") = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        'Stage 5 filling
        Do While Driver.GetContent("body").ToString().Contains("Loading") = True
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()

            If Driver.DriverClose() = True Then
                Return
            End If
        Loop

        Threading.Thread.Sleep(1000)
        ' Ticks the arrears option on the first wizard step. Polling continues until that step's
        ' button reads "Continue", and the button is then clicked through its wizardHidden id.
        Driver.ClickByXpath("//*[@id='arrearFlag']/label/div")
        Threading.Thread.Sleep(400)
        Do While Driver.PageSource_disblecont() = False
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop


        Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[1]/div/div[2]/button") <> "Continue"
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        Threading.Thread.Sleep(400)
        Driver.ClickByXpath("//*[@id='wizardHidden']/div/aw-wizard-step[1]/div/div[2]/button")
        Threading.Thread.Sleep(400)

        ' Opens the first accordion panel and waits for the "Personal Information" heading. Its
        ' button is clicked, and the wait then continues until the section instructions text
        ' appears, which confirms the panel was accepted before the second panel opens.
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[1]/mat-expansion-panel-header")
        Threading.Thread.Sleep(400)
        Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/div[1]/h1") <> "Personal Information"
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/div/div[2]/button")
        Threading.Thread.Sleep(400)
        Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[1]/div/div") <> "Provide details for each section"
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop

        ' The second panel is the arrears annexure. Its heading must show before the three totals
        ' are typed.
        Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/mat-expansion-panel-header")
        Threading.Thread.Sleep(400)
        Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/div[1]/h1") <> "Arrears Salary [Annexure I]"
            If blnChromeNothing = True Then
                Return
            End If
            If Driver.Url = "" Then
                Return
            End If
            Application.DoEvents()
        Loop
        Driver.PerformsendKeysById("totIncmExSalAmtAnnx1", sprAnnexureI_Sheet1.Cells(0, 1).Text)
        Threading.Thread.Sleep(400)
        Driver.PerformsendKeysById("totIncmTaxAmtAnnx1New", sprAnnexureI_Sheet1.Cells(3, 1).Text)
        Threading.Thread.Sleep(400)
        Driver.PerformsendKeysById("incmExSalTaxAmtAnnx1New", sprAnnexureI_Sheet1.Cells(4, 1).Text)
        Threading.Thread.Sleep(400)
        Driver.PerformScript("document.body.scrollTop = 0; document.documentElement.scrollTop = 0;")
        Driver.PerformScript("window.scrollBy(0,800)")
        Threading.Thread.Sleep(400)
        ' Each non-empty row of sprTable becomes one detail block on the portal: open a block,
        ' pick its year, type the amounts, save. The first block's path has no index on its div.
        ' Later blocks use div[i + 1], so for example row 2 targets div[3].
        For i = 0 To sprTable_Sheet1.NonEmptyRowCount - 1
            ' Re-checks the annexure heading before each row. This loop and the ones below exit
            ' only on an empty URL and do not read blnChromeNothing.
            Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/div[1]/h1") <> "Arrears Salary [Annexure I]"
                If Driver.Url = "" Then
                    Return
                End If
                Application.DoEvents()
            Loop
            Driver.PerformScript("window.scrollBy(500,0)")
            Threading.Thread.Sleep(400)
            ' Clicks the add button for a new detail block. The block's "Add Detail" caption is
            ' then polled until the new block is ready for input.
            Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[3]/div[1]/button")
            Threading.Thread.Sleep(400)
            If i = 0 Then
                Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div/div/app-form10e-annexure1/div/div[1]/div/span") <> "Add Detail"
                    If Driver.Url = "" Then
                        Return
                    End If
                    Application.DoEvents()
                Loop
            Else
                Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div[" & i + 1 & "]/div/app-form10e-annexure1/div/div[1]/div/span") <> "Add Detail"
                    If Driver.Url = "" Then
                        Return
                    End If
                    Application.DoEvents()
                Loop
            End If
            If i = 0 Then
                Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div/div/app-form10e-annexure1/div/div[2]/div[1]/iec-select/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]/div")
            Else
                Driver.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div[" & i + 1 & "]/div/app-form10e-annexure1/div/div[2]/div[1]/iec-select/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[2]/div")
            End If
            Threading.Thread.Sleep(200)

            ' Column 0 holds the year text, which picks a dropdown option starting at option 2 and
            ' moving one option down for each earlier year in the list. A year not listed clicks
            ' nothing, and the amounts are still typed.
            Select Case sprTable_Sheet1.Cells(i, 0).Text
                Case "2021-22"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                Case "2020-21"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                Case "2019-20"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                Case "2018-19"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[5]/span")
                Case "2017-18"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]/span")
                Case "2016-17"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[7]/span")
                Case "2015-16"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[8]/span")
                Case "2014-15"
                    Driver.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[9]/span")

            End Select
            Threading.Thread.Sleep(600)
            ' Cells are trimmed before typing. Columns 1, 2, 4 and 5 of the row fill the four
            ' amount fields by their element ids.
            Driver.PerformsendKeysById("prevIncmAmt", Trim(sprTable_Sheet1.Cells(i, 1).Text))

            Threading.Thread.Sleep(500)
            Driver.PerformsendKeysById("prevSalAmt", Trim(sprTable_Sheet1.Cells(i, 2).Text))
            Threading.Thread.Sleep(500)
            Driver.PerformsendKeysById("prevIncmTaxAmt", Trim(sprTable_Sheet1.Cells(i, 4).Text))
            Threading.Thread.Sleep(500)
            Driver.PerformsendKeysById("totIncmTaxAmt1", Trim(sprTable_Sheet1.Cells(i, 5).Text))
            Threading.Thread.Sleep(500)
            ' Clicks the save button of the block. The loop below then waits until the block's
            ' "Add Detail" caption disappears, which shows the row was stored before the next
            ' iteration adds another.
            Driver.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[5]/div/button[2]")
            Threading.Thread.Sleep(500)
            If i = 0 Then
                Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div/div/app-form10e-annexure1/div/div[1]/div/span") = "Add Detail"
                    If Driver.Url = "" Then
                        Return
                    End If
                    Application.DoEvents()
                Loop
            Else
                Do While Driver.getInnerTextbyXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-file-income-tax-forms/app-form10e/div[2]/div[2]/aw-wizard/div/aw-wizard-step[2]/div[2]/mat-accordion/mat-expansion-panel[2]/div/div/div/div[4]/div[" & i + 1 & "]/div/app-form10e-annexure1/div/div[1]/div/span") = "Add Detail"
                    If Driver.Url = "" Then
                        Return
                    End If
                    Application.DoEvents()
                Loop
            End If

        Next
        ' Reached only after all rows are saved, and it closes the browser session.
        Driver.DisposeForDriver()


    End Sub

    ''' <summary>
    ''' Only edits to txtItem10AnxIIA trigger this, and Val turns empty or non-numeric text into 0.
    ''' For example, 2 × 15000 gives 30000, and writing that value raises the next handler.
    ''' </summary>
    Private Sub txtItem10AnxIIA_TextChanged(sender As Object, e As EventArgs) Handles txtItem10AnxIIA.TextChanged
        txtItem11AnxIIA.Text = Val(txtGratuityAnxIIA.Text) * Val(txtItem10AnxIIA.Text)
    End Sub

    ''' <summary>
    ''' Relief is the tax payable minus item 11. For example, 50000 − 30000 gives 20000, and a
    ''' negative result is written as it stands.
    ''' </summary>
    Private Sub txtItem11AnxIIA_TextChanged(sender As Object, e As EventArgs) Handles txtItem11AnxIIA.TextChanged
        txtReliefAnxIIA.Text = Val(txtTaxPayableAnxIIA.Text) - Val(txtItem11AnxIIA.Text)
    End Sub

    ''' <summary>
    ''' Runs on any cell change in the grid. Clearing to 0 first raises the dependent handler once,
    ''' and the final assignment raises it again with the new value.
    ''' </summary>
    Private Sub sprAnnexureIII_Change(sender As Object, e As FarPoint.Win.Spread.ChangeEventArgs) Handles sprAnnexureIII.Change
        txtItem10AnxIII.Text = 0
        Dim Total As Double = 0
        ' Column 4 is summed over rows 0 to NonEmptyRowCount − 1, and the sum is always divided by
        ' 3 whatever the row count. For example, 30000, 45000 and 15000 give 90000 / 3 = 30000,
        ' and 100 alone gives 33.33.
        For i = 0 To sprAnnexureIII_Sheet1.NonEmptyRowCount - 1
            Total += Val(sprAnnexureIII_Sheet1.Cells(i, 4).Value)
        Next
        txtItem10AnxIII.Text = Math.Round((Total / 3), 2)
    End Sub

    Private Sub txtItem10AnxIII_TextChanged(sender As Object, e As EventArgs) Handles txtItem10AnxIII.TextChanged, txtTaxPayableAnxIII.TextChanged, txtCompensationAnxIII.TextChanged
        ' This handler runs when any of the three inputs changes. Item 11 is rounded to a whole
        ' number using Math.Round's default to-even rule, so 2.5 becomes 2. Relief is then the tax
        ' payable minus that rounded figure.
        txtItem11AnxIII.Text = Math.Round(Val(txtItem10AnxIII.Text) * Val(txtCompensationAnxIII.Text))
        txtReliefAnxIII.Text = Val(txtTaxPayableAnxIII.Text) - Val(txtItem11AnxIII.Text)
    End Sub

    Private Sub sprTable_CellClick(sender As Object, e As CellClickEventArgs) Handles sprTable.CellClick

    End Sub
End Class
