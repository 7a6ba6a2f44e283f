' Drives a browser session through the income-tax e-pay portal to fill two challan forms from the
' values on frmChallan281 and frmChallan280. Each sub opens the home navigation and follows a
' fixed chain of XPath clicks. It picks the assessment year by list position and a payment type,
' then waits for the tax-breakup page and types six amounts by element id. Every step relies on a
' fixed Thread.Sleep to let the page render, so the steps must run in this order on the caller's
' thread. Challan281 also checks DriverClose after most clicks and returns early when it reports
' True.
Imports System.Windows.Forms

''' <summary>
''' Holds no state of its own; both subs work on the DriverforAutomation passed in and read the form
''' controls directly.
''' </summary>
Public Class clsChallanFill
    ''' <summary>
    ''' Fills the TDS-on-salary challan in this order: home, close popup, e-pay tax, assessment
    ''' year, TDS tile, serial field, section radio, continue, then the six amounts. Any DriverClose
    ''' check that returns True ends the sub, with nothing further clicked or typed.
    ''' </summary>
    Public Sub Challan281(driverChallan As DriverforAutomation)
        ' Clicks the first navigation bar entry by CSS selector; the backslash escapes the space
        ' that is part of that element's id.
        driverChallan.PerformLinkByCssSelector("#navBar-\ 1") 'any homepage
        Threading.Thread.Sleep(300)
        ' Dismisses the overlay under body/div[2] before the dashboard buttons below are clicked;
        ' the following pauses give the page time to re-render.
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[2]/span/div[2]/button/span") 'click Close
        Threading.Thread.Sleep(500)
        ' DriverClose is polled after each click; True stops the fill at that point, leaving the
        ' portal form partly filled.
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        ' Clicks the e-pay tax button, which leads to the tiles page that the next XPaths address.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[1]/div/div[2]/button")
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(500)
        ' Opens the assessment-year dropdown; its options render under body/div[2], which is where
        ' the next XPath looks for them.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-tiles/div/div[2]/div/div[2]/form/mat-form-field/div/div[1]/div[3]/mat-select") 'AY dropdown
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(700)
        ' GetAYIndex turns the chosen assessment-year text into the position used in
        ' mat-option[n]. XPath positions start at 1, so an index of 1 selects the first option in
        ' the open list.
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[" & BriteRexMain.GetAYIndex(frmChallan281.cboAY.Text).ToString & "]") 'AY selection
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(800)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-tiles/div/div[4]/div[1]/div/div[2]/button") 'click pay tds on salary
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(500)
        ' Clicks the serial-number input before a section radio below is chosen.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[1]/div[2]/div[1]/span[1]/mat-form-field/div/div[1]/div[3]/input") 'Clk sr. no.
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(100)
        ' An empty payment nature leaves secCode empty, which matches no case below, so no section
        ' radio is clicked and the flow goes straight on to the continue button.
        Dim secCode As String = ""
        If frmChallan281.cboPaymentNature.Text <> "" Then
            ' Only the first three characters serve as the section key, e.g. text starting "94C"
            ' gives "94C". Text shorter than three characters makes Substring throw
            ' ArgumentOutOfRangeException.
            secCode = frmChallan281.cboPaymentNature.Text.Substring(0, 3)
        End If
        ' Each code picks the radio at mat-radio-group/div[n], with n following the order of the
        ' cases from 1 to 20. For example, "94A" is the fifth case and clicks div[5], and "94I"
        ' clicks div[20]; a code not listed clicks nothing.
        Select Case secCode
            Case "92A"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[1]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "92B"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[2]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "193"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[3]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "194"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[4]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94A"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[5]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94B"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[6]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4BB"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[7]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4DA"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[8]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4LA"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[9]/div/div/div[1]/div[1]/mat-radio-button")
                Threading.Thread.Sleep(500)
            Case "4LB"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[10]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4LC"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[11]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4LD"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[12]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)

            Case "94C"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[13]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94D"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[14]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94E"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[15]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "4EE"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[16]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94F"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[17]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94G"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[18]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94H"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[19]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
            Case "94I"
                driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/form/div[2]/div/div/div[2]/div/fieldset/mat-radio-group/div[20]/div/div/div[1]/div[1]/mat-radio-button")
                If driverChallan.DriverClose() = True Then
                    Exit Sub
                End If
                Threading.Thread.Sleep(500)
        End Select
        ' Clicks the form's continue button; the next page's fields are typed only after the
        ' address wait below.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-tds-payable-by-taxpayer/div/div/div/div[3]/div/div[1]/div[2]/button")
        If driverChallan.DriverClose() = True Then
            Exit Sub
        End If
        Threading.Thread.Sleep(500)
        ' Blocks the calling thread, re-reading Url with no pause, until the browser shows the
        ' tax-breakup page; the loop has no other way out.
        Do Until driverChallan.Url = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details"

        Loop
        If driverChallan.Url = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details" Then
            ' Val reads the leading number in each text box: "" gives 0, "1500.50" gives 1500.5,
            ' and "1,500" stops at the comma and gives 1. That number is passed to
            ' PerformsendKeysById for the page field with the given id.
            driverChallan.PerformsendKeysById("basicTax", Val(frmChallan281.txtIncomeTax.Text))
            ' The half-second pauses between fields let each input settle before the next one is
            ' typed.
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("surcharge", Val(frmChallan281.txtSurcharge.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("cess", Val(frmChallan281.txtEducationCess.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("interest", Val(frmChallan281.txtInterest.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("penalty", Val(frmChallan281.txtPenalty.Text))
            Threading.Thread.Sleep(500)
            ' No submit button is clicked; the sub ends after the sixth field is typed.
            driverChallan.PerformsendKeysById("others", Val(frmChallan281.txtOther.Text))
        End If

    End Sub
    ''' <summary>
    ''' Fills the other challan along the same path as Challan281 but with no DriverClose checks, so
    ''' every step runs in sequence whatever the browser state.
    ''' </summary>
    Public Sub Challan280(driverChallan As DriverforAutomation)
        driverChallan.PerformLinkByCssSelector("#navBar-\ 1") 'any homepage
        Threading.Thread.Sleep(300)
        ' Clicks span[3] in the same overlay where Challan281 clicks span[2].
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/span[3]/span/div[2]/button")
        Threading.Thread.Sleep(500)
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-e-pay-tax-dashboard/div[1]/div[1]/div[1]/div/div[2]/button")
        Threading.Thread.Sleep(600)

        ' Clicks the third tile on the tiles page, where Challan281 uses the fourth tile for TDS
        ' on salary.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-tiles/div/div[3]/div[1]/div/div[2]/button")

        Threading.Thread.Sleep(500)

        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[4]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[1]/mat-form-field/div/div[1]/div[3]/mat-select")
        Threading.Thread.Sleep(500)
        ' Uses the same assessment-year index lookup as Challan281, here fed from
        ' frmChallan280.cboAY.
        driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[" & BriteRexMain.GetAYIndex(frmChallan280.cboAY.Text).ToString & "]")
        Threading.Thread.Sleep(500)
        ' Opens the second dropdown on the applicable-details form; the Select below then clicks
        ' one of its options.
        driverChallan.ClickByXpath("/html/body/app-root/div[1]/div[3]/app-dashboard/app-add-tax-applicable-details/div/div/div/div[3]/form/div[1]/div/div[2]/mat-form-field/div/div[1]/div[3]/mat-select/div")
        Threading.Thread.Sleep(100)
        ' Maps the checked radio button on frmChallan280 to a three-digit code. The first checked
        ' button in this order wins, and if none is checked the code is empty.
        Dim cboLIst As String = ""
        If frmChallan280.rdoAdvTx.Checked = True Then
            cboLIst = "100"
        ElseIf frmChallan280.rdoSelfAssessTax.Checked = True Then
            cboLIst = "300"
        ElseIf frmChallan280.rdoRegAssessmentTax.Checked = True Then
            cboLIst = "400"
        ElseIf frmChallan280.rdoSurtax.Checked = True Then
            cboLIst = "102"
        ElseIf frmChallan280.rdoDomestic.Checked = True Then
            cboLIst = "106"
        ElseIf frmChallan280.rdoUnitHolder.Checked = True Then
            cboLIst = "107"
        Else
            cboLIst = ""
        End If
        ' Only some codes have an option here: "100" and "300" both pick option 1, and "107" picks
        ' option 3. The codes "400", "102", "106" and an empty code match no case, so no option is
        ' clicked.
        Select Case cboLIst
            Case "100", "300"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[1]/span")
                Threading.Thread.Sleep(500)
            Case "500"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[2]/span")
                Threading.Thread.Sleep(500)
            Case "107"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[3]/span")
                Threading.Thread.Sleep(500)
            Case "108"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[4]/span")
                Threading.Thread.Sleep(500)
            Case "110"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[5]/span")
                Threading.Thread.Sleep(500)
            Case "111"
                driverChallan.ClickByXpath("/html/body/div[2]/div[2]/div/div/div/mat-option[6]/span")
                Threading.Thread.Sleep(500)
        End Select


        ' Waits the same way as Challan281, looping without a pause until Url equals the
        ' tax-breakup page address.
        Do Until driverChallan.Url = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details"

        Loop
        If driverChallan.Url = "https://eportal.incometax.gov.in/iec/foservices/#/dashboard/e-pay-tax/add-tax-breakup-details" Then
            ' Reads txtTax and txtEC where Challan281 reads txtIncomeTax and txtEducationCess; Val
            ' turns empty or non-numeric text into 0.
            driverChallan.PerformsendKeysById("basicTax", Val(frmChallan280.txtTax.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("surcharge", Val(frmChallan280.txtSurcharge.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("cess", Val(frmChallan280.txtEC.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("interest", Val(frmChallan280.txtInterest.Text))
            Threading.Thread.Sleep(500)
            driverChallan.PerformsendKeysById("penalty", Val(frmChallan280.txtPenalty.Text))
            Threading.Thread.Sleep(500)
            ' Others is the last of the six amounts; nothing is submitted after it.
            driverChallan.PerformsendKeysById("others", Val(frmChallan280.txtOther.Text))
        End If

    End Sub
End Class
