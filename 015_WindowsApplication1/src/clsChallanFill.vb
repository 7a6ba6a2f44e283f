' Drives a browser session through the tax-payment portal to fill challan forms and read challan
' listings, and works out a date range from challan rows in a spreadsheet grid. Challan281 and
' Challan280 share the same menu navigation. Each then picks an assessment year and a payment head
' from the open frmChallan281 or frmChallan280 form and types that form's amounts into the breakup
' page. DownloadChallanFile opens the payment history tabs and, for the OLTAS link, hands the
' scraped page content to ReadOLTASChalln, which splits it into lines and builds challan records.
' GetDateFromChallan reads only the SheetView passed in and never touches the browser.
Imports System.Globalization
Imports FarPoint.Win.Spread


''' <summary>
''' Holds no fields. Each method takes the browser wrapper as a parameter and reads its input from
''' the default instances of the challan forms, so those forms must be filled in before a call.
''' </summary>
Public Class clsChallanFill
    ''' <summary>
    ''' Fills challan 281 from frmChallan281 by walking the menus, choosing year and section, and
    ''' typing six amounts. It returns early whenever DriverClose is True after a checked step.
    ''' </summary>
    Public Sub Challan281(driverChallan As DriverforAutomation)
        Dim strHead As String
        driverChallan.ClickByXpath("//*[@id='e-File']/span") 'For No popup
        ' The following clicks walk the top navigation into the e-pay tax dashboard with fixed
        ' pauses. Their absolute XPaths depend on the exact element nesting of the page, so any
        ' markup change moves the target.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(300)
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button")
        System.Threading.Thread.Sleep(300)
        ' Clicks the same menu button again, this time located through the overlay's id rather
        ' than by absolute path.
        driverChallan.ClickByXpath("//*[@id='cdk-overlay-7']/div/div/span[3]/span/div[2]/button")
        System.Threading.Thread.Sleep(600)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[1]/div/div[2]/button")
        System.Threading.Thread.Sleep(600)
        driverChallan.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-tiles/div/div[3]/div[1]/div/div[2]/button")
        System.Threading.Thread.Sleep(600)
        ' Opens the assessment-year dropdown. Its options render in a separate overlay under body,
        ' which is why the option XPath starts at /html/body/div[2].
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[1]/mat-form-field/div[1]/div/div[2]/mat-select/div")
        ' Stops the whole fill as soon as DriverClose is True, leaving the portal page wherever it
        ' is.
        If driverChallan.DriverClose = True Then Exit Sub
        System.Threading.Thread.Sleep(700)
        ' GetAYIndex turns the chosen year text into a position in the option list. XPath
        ' positions count from 1, so a returned 1 picks the first option.
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[" + GetAYIndex(frmChallan281.cboAY.Text).ToString + "]")
        If driverChallan.DriverClose = True Then Exit Sub
        System.Threading.Thread.Sleep(800)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-tiles/div/div[4]/div[1]/div/div[2]/button")
        If driverChallan.DriverClose = True Then Exit Sub
        System.Threading.Thread.Sleep(500)
        ' Clicks the payment-nature field at three nesting depths in a row, so the dropdown opens
        ' whichever of these elements takes the click.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]")
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div")
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select")
        System.Threading.Thread.Sleep(100)
        If driverChallan.DriverClose = True Then Exit Sub
        System.Threading.Thread.Sleep(100)
        ' The first three characters of the payment-nature text act as the section key. An empty
        ' box leaves strHead empty, and text shorter than three characters makes Substring throw
        ' ArgumentOutOfRangeException.
        strHead = ""
        If frmChallan281.cboPaymentNature.Text <> "" Then
            strHead = frmChallan281.cboPaymentNature.Text.Substring(0, 3)
        End If
        ' Each key clicks the radio button whose div index matches its place in this list, from
        ' div[1] for 92A to div[20] for 94I. An empty key clicks nothing and the flow goes on to
        ' the continue button.
        Select Case strHead
            Case "92A"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[1]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "92B"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[2]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "193"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[3]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "194"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[4]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94A"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[5]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94B"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[6]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4BB"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[7]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4DA"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[8]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4LA"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[9]/div/div/div[1]/div[1]/mat-radio-button")
                System.Threading.Thread.Sleep(500)
            Case "4LB"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[10]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4LC"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[11]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4LD"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[12]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94C"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[13]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94D"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[14]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94E"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[15]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "4EE"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[16]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94F"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[17]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94G"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[18]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94H"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[19]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
            Case "94I"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[20]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose = True Then Exit Sub
                System.Threading.Thread.Sleep(500)
        End Select
        ' Submits the chosen head, after which the page moves on to the tax breakup form.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/div/div[1]/div[2]/button")
        If driverChallan.DriverClose = True Then Exit Sub
        System.Threading.Thread.Sleep(500)
        ' Spins without pausing until the browser reports the breakup page address, so the
        ' following If is always true once it is reached.
        Do Until driverChallan.Url() = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details"
        Loop
        If driverChallan.Url() = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details" Then
            ' Val reads the leading number of each text box, so blank or non-numeric text sends 0
            ' and "12abc" sends 12. The fields are found by element id, which does not depend on
            ' layout.
            driverChallan.PerformsendKeysById("basicTax", Val(frmChallan281.txtIncomeTax.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("surcharge", Val(frmChallan281.txtSurcharge.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("cess", Val(frmChallan281.txtEducationCess.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("interest", Val(frmChallan281.txtInterest.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("penalty", Val(frmChallan281.txtPenalty.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("others", Val(frmChallan281.txtOther.Text))
        End If
    End Sub
    ''' <summary>
    ''' Uses the same navigation as Challan281, but the head comes from radio buttons on
    ''' frmChallan280. After the six amounts are typed, a final form button is clicked.
    ''' </summary>
    Public Sub Challan280(driverChallan As DriverforAutomation)
        Dim strAY As String
        driverChallan.ClickByXpath("//*[@id='e-File']/span") 'For No popup
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(500)
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button")
        System.Threading.Thread.Sleep(300)
        driverChallan.ClickByXpath("//*[@id='cdk-overlay-7']/div/div/span[3]/span/div[2]/button")
        System.Threading.Thread.Sleep(600)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[1]/div/div[2]/button")
        System.Threading.Thread.Sleep(600)
        driverChallan.ClickByXpath("//*[@id='maincontentid']/app-dashboard/app-tiles/div/div[3]/div[1]/div/div[2]/button")
        System.Threading.Thread.Sleep(600)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[1]/mat-form-field/div[1]/div/div[2]/mat-select/div") 'click on Select A.Y. dropdown
        System.Threading.Thread.Sleep(500)
        ' Chooses the year option through GetAYIndex exactly as for form 281.
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[" + GetAYIndex(frmChallan280.cboAY.Text).ToString + "]")
        System.Threading.Thread.Sleep(500)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]") ' Close opened Select A.Y.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select/div") ' click on Payment Nature dropdown
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div[1]/div/div[2]/mat-select")
        System.Threading.Thread.Sleep(100) 'Select Head
        ' Maps the checked radio button to a three-digit head code. With none checked, the code
        ' stays empty.
        strAY = ""
        If frmChallan280.rdoAdvTx.Checked = True Then
            strAY = "100"
        ElseIf frmChallan280.rdoSelfAssessTax.Checked = True Then
            strAY = "300"
        ElseIf frmChallan280.rdoRegAssessmentTax.Checked = True Then
            strAY = "400"
        ElseIf frmChallan280.rdoSurtax.Checked = True Then
            strAY = "102"
        ElseIf frmChallan280.rdoDomestic.Checked = True Then
            strAY = "106"
        ElseIf frmChallan280.rdoUnitHolder.Checked = True Then
            strAY = "107"
        Else
            strAY = ""
        End If

        ' Each matched code clicks a fixed position in the dropdown overlay, so 100 and 300 both
        ' pick the first option. An empty code leaves the dropdown as it is.
        Select Case strAY
            Case "100"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[1]/span")
                System.Threading.Thread.Sleep(500)
            Case "300"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[1]/span")
            Case "500"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[6]/span")
                System.Threading.Thread.Sleep(500)
            Case "107"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[2]/span")
                System.Threading.Thread.Sleep(500)
            Case "108"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[3]/span")
                System.Threading.Thread.Sleep(500)
            Case "110"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[4]/span")
                System.Threading.Thread.Sleep(500)
            Case "111"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/mat-option[5]/span")
                System.Threading.Thread.Sleep(500)
        End Select
        ' Waits, spinning, for the breakup page address as in Challan281.
        Do Until driverChallan.Url() = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details"
        Loop
        If driverChallan.Url() = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details" Then
            ' Amounts come from frmChallan280 and go to the same element ids as in Challan281,
            ' again through Val.
            driverChallan.PerformsendKeysById("basicTax", Val(frmChallan280.txtTax.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("surcharge", Val(frmChallan280.txtSurcharge.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("cess", Val(frmChallan280.txtEC.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("interest", Val(frmChallan280.txtInterest.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("penalty", Val(frmChallan280.txtPenalty.Text))
            System.Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("others", Val(frmChallan280.txtOther.Text))
        End If
        System.Threading.Thread.Sleep(100)
        ' Clicks the button in the second div of the applicable-details form once the amounts are
        ' in.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[2]/div[1]/div[2]/button")
    End Sub
    ''' <summary>
    ''' Opens the payment dashboard tabs. Only linkname "OLTAS" (compared case-sensitively) reads
    ''' challan data. Any other value, including the default empty string, clicks two buttons on the
    ''' fourth tab instead. strDate is not read here.
    ''' </summary>
    Public Sub DownloadChallanFile(driverChallan As DriverforAutomation, Optional linkname As String = "", Optional ByVal strDate() As String = Nothing)
        System.Threading.Thread.Sleep(200)
        driverChallan.ClickByXpath("//*[@id='e-File']")
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[1]/app-navbar/mat-toolbar/div/div/div[1]/a[2]")
        System.Threading.Thread.Sleep(200)
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button")
        System.Threading.Thread.Sleep(500)
        ' Selects the third tab header of the dashboard tab group.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[3]")
        System.Threading.Thread.Sleep(500)


        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button")

        ' The three-second pause lets the tab content load before its header and filter are used.
        If linkname = "OLTAS" Then
            System.Threading.Thread.Sleep(3000)

            driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[3]/div")

            System.Threading.Thread.Sleep(1000)


            ' Opens the filter dropdown of the third tab's table. Its sixth option is then picked
            ' from the overlay.
            driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/div/mat-tab-body[3]/div/div[2]/app-generic-table/div/div/div/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div/div[1]/span")

            System.Threading.Thread.Sleep(1000)


            driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]")
            System.Threading.Thread.Sleep(1000)

            ' Blocks until the rendered body text contains the Advance Tax(100) label, with no
            ' time limit. Windows messages are pumped on each pass so the form stays responsive.
            Do Until driverChallan.GetContent("body").ToString.Contains("Advance Tax(100)")
                System.Windows.Forms.Application.DoEvents()
            Loop

            ' The content of the tab container, fetched by XPath, is passed to ReadOLTASChalln as
            ' a string that is expected to hold one value per line.
            Dim y = driverChallan.GetArrayByxPath("//*[@id='maincontentid']/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div")

            Do Until y IsNot Nothing
                System.Windows.Forms.Application.DoEvents()
            Loop
            ReadOLTASChalln(y)
        Else

            ' Waits four seconds, then opens the fourth tab and clicks two buttons in its form one
            ' after the other.
            System.Threading.Thread.Sleep(4000)

            driverChallan.ClickByXpath(
                "/html/body/app-root/div[1]/div[3]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/mat-tab-header/div[2]/div/div/div[4]")
            System.Threading.Thread.Sleep(1000)

            System.Threading.Thread.Sleep(2000)

            driverChallan.ClickByXpath(
                "/html/body/app-root/div[1]/div[3]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/div/mat-tab-body[4]/div/div[1]/form/div[2]/div[3]/div/button")
            System.Threading.Thread.Sleep(300)
            driverChallan.ClickByXpath(
                "/html/body/app-root/div[1]/div[3]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[3]/div/mat-tab-group/div/mat-tab-body[4]/div/div[1]/form/div[2]/div[4]/div/button")
        End If

    End Sub
    ''' <summary>
    ''' Scans the grid's challan rows and returns a two-element array {from, to} in dd/MM/yyyy. The
    ''' end date is the later of today and the latest challan date, and the start is one year before
    ''' it. For example, with every challan dated before today the range runs from a year ago to
    ''' today; with one challan a month ahead, both ends move a month later.
    ''' </summary>
    Public Function GetDateFromChallan(ByRef sprchallan As SheetView, ByVal retType As String, ByVal strFYChallan As String, Optional FormType As String = "") As String()
        ' Starts at 1 April of the year held in the first four characters of strFYChallan. The
        ' string-to-Date conversion follows the current culture's date order.
        Dim maxDate As Date = "01/04/" + Microsoft.VisualBasic.Left(strFYChallan, 4)
        ' minDate starts at today and only ever rises, so it ends as the latest of today and all
        ' challan dates.
        Dim minDate As Date = Date.Today
        Dim chlnDate As Date
        Dim strfrmDate As String
        ' Counts the valid dates found. It equals 1 only until the first one is seen.
        Dim index As Short = 1
        Dim strtoDate As String
        Dim dtRangeChln As String()

        ' Forms NonSalCorp, NonSalCorpTCS, NonSalCorpNonRes and SalCorp keep the date in column 14
        ' and, for revised returns, require column 2. Every other form type uses column 13 and
        ' column 0.
        Select Case FormType
            Case "NonSalCorp", "NonSalCorpTCS", "NonSalCorpNonRes", "SalCorp"
                ' NonEmptyRowCount bounds the scan, so rows 0 up to that count minus one are read.
                For i As Integer = 0 To sprchallan.NonEmptyRowCount - 1

                    ' For a revised return a row counts only when its key column is filled.
                    ' Otherwise any row with a parsable date counts.
                    If retType = "Revised" Then


                        If (sprchallan.Cells(i, 2).Text <> "") Then
                            If IsDate(sprchallan.Cells(i, 14).Text) Then
                                ' The cell text is parsed, written back as dd/MM/yyyy, and
                                ' converted again to a Date under the current culture.
                                chlnDate = CDate(sprchallan.Cells(i, 14).Text).ToString("dd/MM/yyyy")

                                ' On the first valid date, maxDate is reset to one year before
                                ' today and is then pulled down to the earliest challan date seen.
                                If index = 1 Then
                                    maxDate = minDate.AddYears(-1).ToString("dd/MM/yyyy")
                                End If

                                If chlnDate > minDate Then
                                    minDate = chlnDate
                                End If

                                If maxDate > chlnDate Then
                                    maxDate = chlnDate
                                End If
                                index = index + 1
                            End If

                        End If
                    Else
                        If IsDate(sprchallan.Cells(i, 14).Text) Then
                            chlnDate = CDate(sprchallan.Cells(i, 14).Text).ToString("dd/MM/yyyy")

                            If index = 1 Then
                                maxDate = minDate.AddYears(-1).ToString("dd/MM/yyyy")
                            End If

                            If chlnDate > minDate Then
                                minDate = chlnDate
                            End If

                            If maxDate > chlnDate Then
                                maxDate = chlnDate
                            End If
                            index = index + 1
                        End If
                    End If
                Next
            ' Same scan as above, using the other column layout.
            Case Else
                For i As Integer = 0 To sprchallan.NonEmptyRowCount - 1
                    If retType = "Revised" Then


                        If (sprchallan.Cells(i, 0).Text <> "") Then
                            If IsDate(sprchallan.Cells(i, 13).Text) Then
                                chlnDate = CDate(sprchallan.Cells(i, 13).Text).ToString("dd/MM/yyyy")
                                If index = 1 Then
                                    maxDate = minDate.AddYears(-1).ToString("dd/MM/yyyy")
                                End If

                                If chlnDate > minDate Then
                                    minDate = chlnDate
                                End If

                                If maxDate > chlnDate Then
                                    maxDate = chlnDate
                                End If
                                index = index + 1
                            End If
                        End If
                    Else
                        If IsDate(sprchallan.Cells(i, 13).Text) Then
                            chlnDate = CDate(sprchallan.Cells(i, 13).Text).ToString("dd/MM/yyyy")
                            If index = 1 Then
                                maxDate = minDate.AddYears(-1).ToString("dd/MM/yyyy")
                            End If

                            If chlnDate > minDate Then
                                minDate = chlnDate
                            End If

                            If maxDate > chlnDate Then
                                maxDate = chlnDate
                            End If
                            index = index + 1
                        End If
                    End If
                Next
        End Select

        ' The range is built from minDate alone. AddYears(-1) keeps the day and month, except that
        ' 29 February becomes 28 February.
        strfrmDate = minDate.AddYears(-1).ToString("dd/MM/yyyy")
        strtoDate = minDate.ToString("dd/MM/yyyy")
        dtRangeChln = {strfrmDate, strtoDate}
        Return dtRangeChln

    End Function
    ''' <summary>
    ''' Parses the dashboard text line by line into OTLASChallan records gathered in lstChallan.
    ''' Cursor i starts at index 12 and jumps over each recognised block. The For Each only caps the
    ''' number of passes, so a pass that leaves i unchanged still ends.
    ''' </summary>
    Public Sub ReadOLTASChalln(ByVal strFile As String)
        Dim lstChallan As New List(Of clsModel.OTLASChallan)
        Dim strRows() As String
        ' Splitting on \n leaves any \r at line ends, which is why every line read has vbCr and
        ' vbLf removed.
        strRows = System.Text.RegularExpressions.Regex.Split(strFile, "\n")
        ' Lines before index 12 are never parsed.
        Dim i As Short = 12
        Dim strRow As String
        Dim objOLTASChallan As clsModel.OTLASChallan
        Dim moreBSR As Boolean = False
        Dim BSR As Boolean = False
        For Each str As String In strRows
            ' Stops once the cursor passes the last line.
            If i >= strRows.Length Then Exit For
            ' i never drops below 12, so this test always holds.
            If i >= 12 Then
                ' A fresh record is made on each pass. It is added to the list only in the
                ' branches that also advance i.
                objOLTASChallan = New clsModel.OTLASChallan
                strRow = strRows(i + 0).ToString.Replace(vbCr, "").Replace(vbLf, "")
                ' BSR marks a line longer than 10 characters whose last four characters are all
                ' letters. Any non-letter among those four clears it.
                BSR = False
                If strRow.Length > 10 Then
                    BSR = True
                    Dim strLast4 As String = Microsoft.VisualBasic.Right(strRow, 4)
                    For j As Short = 0 To strLast4.Length - 1
                        If Char.IsLetter(strLast4.Chars(j)) Then

                        Else
                            BSR = False
                        End If
                    Next

                End If
                ' A 20-character line with no colon is read as packed fields: 7 characters of BSR
                ' code, 8 of date in ddMMyyyy and 5 of serial number (7+8+5 = 20). The head and
                ' amount sit two and three lines below, and the cursor then moves 8 lines.
                If strRow.Length = 20 And strRow.Contains(":") = False And strRows.Length >= i + 5 Then
                    objOLTASChallan.BSRCode = strRow.Substring(0, 7)
                    ' ParseExact throws FormatException when those 8 characters are not a valid
                    ' ddMMyyyy date.
                    objOLTASChallan.ChallanTenderDate = DateTime.ParseExact(strRow.Substring(7, 8), "ddMMyyyy", CultureInfo.InvariantCulture())
                    objOLTASChallan.ChallanSerialNo = strRow.Substring(15, 5)
                    objOLTASChallan.LHeadCode = strRows(i + 2).ToString.Replace(vbCr, "").Replace(vbLf, "")
                    objOLTASChallan.ChallanAmt = strRows(i + 3).ToString.Replace(vbCr, "").Replace(vbLf, "")
                    i = i + 8
                    lstChallan.Add(objOLTASChallan)

                ElseIf BSR Then
                    ' Needs line i+5 to exist. Without it the record is not added and i stays put,
                    ' so later passes revisit the same line.
                    If strRows.Length > i + 5 Then
                        ' When the line three below mentions (200), the head is 200 and the amount
                        ' and date are read from the next two lines.
                        If strRows(i + 3).ToString.Contains("(200)") Then
                            objOLTASChallan.LHeadCode = "200"
                            objOLTASChallan.ChallanAmt = strRows(i + 4).ToString.Replace(vbCr, "").Replace(vbLf, "")
                            If IsDate(strRows(i + 5).ToString.Replace(vbCr, "").Replace(vbLf, "")) Then
                                ' The date goes through CDate and back to text in the current
                                ' culture. The part before the first space is kept to drop any
                                ' time, and the result is reformatted as dd/MM/yyyy.
                                strRow = CDate(Trim(strRows(i + 5)).ToString.Replace(vbCr, "").Replace(vbLf, ""))

                                strRow = strRow.Split(" ")(0)
                                objOLTASChallan.ChallanTenderDate = Format(CDate(strRow), "dd/MM/yyyy")
                            End If
                            ' And binds tighter than Or here. The override applies when line i+2
                            ' holds both (200) and TDS/TCS, or when that line's leading number is
                            ' 200; the amount and date are then taken one line higher.
                            If strRows(i + 2).ToString.Contains("(200)") And strRows(i + 2).ToString.Contains("TDS/TCS") = True Or Val(strRows(i + 2).ToString.Replace(vbCr, "").Replace(vbLf, "")) = 200 Then
                                objOLTASChallan.LHeadCode = "200"

                                objOLTASChallan.ChallanAmt = strRows(i + 3).ToString.Replace(vbCr, "").Replace(vbLf, "")
                                If IsDate(strRows(i + 4).ToString.Replace(vbCr, "").Replace(vbLf, "")) Then
                                    strRow = CDate(Trim(strRows(i + 4)).ToString.Replace(vbCr, "").Replace(vbLf, ""))

                                    strRow = strRow.Split(" ")(0)
                                    objOLTASChallan.ChallanTenderDate = Format(CDate(strRow), "dd/MM/yyyy")
                                End If
                            End If

                        Else
                            ' Otherwise the head text, amount and date are taken as they stand
                            ' from lines i+3 to i+5.
                            objOLTASChallan.LHeadCode = strRows(i + 3).ToString.Replace(vbCr, "").Replace(vbLf, "")
                            objOLTASChallan.ChallanAmt = strRows(i + 4).ToString.Replace(vbCr, "").Replace(vbLf, "")
                            If IsDate(strRows(i + 5).ToString.Replace(vbCr, "").Replace(vbLf, "")) Then
                                strRow = CDate(Trim(strRows(i + 5)).ToString.Replace(vbCr, "").Replace(vbLf, ""))

                                strRow = strRow.Split(" ")(0)
                                objOLTASChallan.ChallanTenderDate = Format(CDate(strRow), "dd/MM/yyyy")
                            End If
                        End If

                        ' Each such block spans seven lines.
                        i = i + 7
                        lstChallan.Add(objOLTASChallan)
                    End If
                ElseIf strRows.Length >= i + 8 Then
                    Dim k As Short = 0
                    Do While k <= 4
                        strRow = strRows(i + k).ToString.Replace(vbCr, "").Replace(vbLf, "")
                        ' A packed 20-character line fills the BSR code, date and serial number as
                        ' above, with the head fixed to 200.
                        If strRow.Length = 20 And strRow.Contains(":") = False Then
                            objOLTASChallan.BSRCode = strRow.Substring(0, 7)
                            objOLTASChallan.ChallanTenderDate = DateTime.ParseExact(strRow.Substring(7, 8), "ddMMyyyy", CultureInfo.InvariantCulture())
                            objOLTASChallan.ChallanSerialNo = strRow.Substring(15, 5)
                            objOLTASChallan.LHeadCode = "200"
                        Else
                            ' A MORE_VERT line, compared in upper case, ends the block early.
                            If UCase(strRow) = "MORE_VERT" Then
                                Exit Do
                            ElseIf strRow.Contains("-") = False And strRow <> "200" And IsNumeric(strRow) Then
                                objOLTASChallan.ChallanAmt = strRow
                            End If
                        End If
                        k = k + 1
                    Loop
                    ' Moves five lines on, however early the scan stopped.
                    i = i + 5
                    lstChallan.Add(objOLTASChallan)

                End If
            End If

        Next

    End Sub

End Class
