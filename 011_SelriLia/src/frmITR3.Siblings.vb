Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR3 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR3

    ' From frmITR317 (frmITR317.20.vb).
    ''' <summary>
    ''' Fills column 2 of the comparison sheet from the figures on this screen and column 1 from the
    ''' first row of dtTaxDetails, then marks in red each row whose two columns disagree.
    ''' </summary>
    Private Sub ComputationDetails()
        ' Trim removes only outer spaces, so a blank middle name leaves two spaces inside, e.g.
        ' "A", "", "B" gives "A  B".
        frmComputationDetails.lblName.Text = Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text)
        frmComputationDetails.Show()
        frmComputationDetails.BringToFront()


        frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 2).Value = Val(txtSalIncome.Text)
        ' Val returns 0 for blank or non-numeric text, so an empty house property box also falls
        ' back to txtHousePropIncome.
        If Val(txtHPIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHousePropIncome.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 2).Value = Val(txtHPIncome.Text)
        End If
        If Val(txtPGFromBusiness.Text) = 0 Then
            If Val(sprBPSetOff_Sheet1.Cells(3, 3).Value) <> 0 Then
                ' The business figure from the set-off sheet (row 7, column 3) is shown with its
                ' sign reversed.
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(sprBPSetOff_Sheet1.Cells(7, 3).Value) * -1
            End If

        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 2).Value = Val(txtPGFromBusiness.Text)
        End If
        ' When no speculative profit is entered, a positive business figure selects schedule row
        ' 72. With no positive business figure, row 72 is also used when set-off cell (4,4) is
        ' zero and schedule row 69 is negative. Otherwise cell (4,4) is used.
        If Val(txtPFFromSpeculativeBusiness.Text) = 0 Then
            If Val(txtPGFromBusiness.Text) > 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            ElseIf Val(sprBPSetOff_Sheet1.Cells(4, 4).Value) = 0 And Val(sprSchBP_Sheet1.Cells(69, 5).Value) < 0 Then
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprSchBP_Sheet1.Cells(72, 5).Value)
            Else
                frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(sprBPSetOff_Sheet1.Cells(4, 4).Value)
            End If

        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 2).Value = Val(txtPFFromSpeculativeBusiness.Text)
        End If
        If Val(txtPFFromSpecifiedBusiness.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(sprSchBP_Sheet1.Cells(79, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 2).Value = Val(txtPFFromSpecifiedBusiness.Text)
        End If
        ' Rows 5 to 9 fall back to row 7 of the capital gains set-off sheet, columns 3 to 7 in
        ' order, with the sign reversed.
        If Val(txtSTCG15Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 3).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 2).Value = Val(txtSTCG15Per.Text)
        End If

        If Val(txtSTCG30Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 4).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 2).Value = Val(txtSTCG30Per.Text)
        End If
        If Val(txtSTCGAppRate.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 5).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 2).Value = Val(txtSTCGAppRate.Text)
        End If
        If Val(txtLTCG10Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 6).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 2).Value = Val(txtLTCG10Per.Text)
        End If
        If Val(txtLTCG20Per.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = -Val(sprCGSetOffLOsses_Sheet1.Cells(7, 7).Value)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 2).Value = Val(txtLTCG20Per.Text)
        End If
        If Val(txtOtherIncome.Text) = 0 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtIncomeFrmOthSrc.Text)
        Else
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 2).Value = Val(txtOtherIncome.Text)
        End If
        frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 2).Value = Val(txtIncSplRate.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 2).Value = Val(txtRaceHorseIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(13, 2).Value = Val(txtLossesOfCurrentYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(14, 2).Value = Val(txtGrossTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(15, 2).Value = Val(txtSplIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 2).Value = Val(txtDeductionChapVIA.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value = Val(txtBalanceTotalIncome.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 2).Value = Val(txtAgriIncome.Text)


        frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 2).Value = Val(txtLossesOfCrYear.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 2).Value = Val(txtNetTaxLiability.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 2).Value = Val(txtTDSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 2).Value = Val(txtTCSPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 2).Value = Val(txtAdvTaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 2).Value = Val(txtSATaxPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(26, 2).Value = Val(txtTotalTaxesPaid.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(txtTaxPayable.Text)
        frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(txtRefund.Text)
        ' Short limits the row index to 32767.
        Dim intCount As Short
        ' dtTaxDetails must be assigned before this runs. With no stored row, column 1 keeps its
        ' existing values. Rows 13, 14, 15, 19 and 26 never get a stored figure here.
        If dtTaxDetails.Rows.Count > 0 Then
            Dim longTaxPaidBeforeSA As Long = 0
            Dim longTDSTCS As Long = 0
            frmComputationDetails.sprComputationReport_Sheet1.Cells(0, 1).Value = Val(dtTaxDetails.Rows(0).Item("SalIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(1, 1).Value = Val(dtTaxDetails.Rows(0).Item("HPIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(2, 1).Value = Val(dtTaxDetails.Rows(0).Item("BussIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(3, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpeculationProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(4, 1).Value = Val(dtTaxDetails.Rows(0).Item("SpecifiedProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(5, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG111A").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(6, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCG30").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(7, 1).Value = Val(dtTaxDetails.Rows(0).Item("STCGOther").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(8, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG10").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(9, 1).Value = Val(dtTaxDetails.Rows(0).Item("LTCG20").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(dtTaxDetails.Rows(0).Item("OthIncome").ToString)
            ' Clubbing income is added onto other income, so row 10 compares the entered figure
            ' with OthIncome plus ClubbingIncome.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(10, 1).Value) + Val(dtTaxDetails.Rows(0).Item("ClubbingIncome").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(11, 1).Value = Val(dtTaxDetails.Rows(0).Item("CasualIncome").ToString) + Val(dtTaxDetails.Rows(0).Item("TaxableDividend").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(12, 1).Value = Val(dtTaxDetails.Rows(0).Item("RaceHorsesProfit").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(16, 1).Value = Val(dtTaxDetails.Rows(0).Item("DeductibleAmtTotal").ToString)
            ' The stored balance is IncomeAfterSetOff plus LTCGAfterSetOff.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value = Val(dtTaxDetails.Rows(0).Item("IncomeAfterSetOff").ToString) + Val(dtTaxDetails.Rows(0).Item("LTCGAfterSetOff").ToString)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(18, 1).Value = Val(dtTaxDetails.Rows(0).Item("AgriIncome").ToString)
            ' Both columns of row 20 come from the same box, so this row never turns red.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(20, 1).Value = Val(txtLossesOfCrYear.Text)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(21, 1).Value = Val(dtTaxDetails.Rows(0).Item("TaxAftRelief").ToString)
            ' Single quotes in the year are doubled to keep the SQL literal intact. The sum covers
            ' only TCS entries for this assessee and year.
            strsql = "Select sum(AmountClaimed) From TDSDetails Where AssesseeNo=" & intAssesseeNo.ToString & " And AY='" & Replace(strAY, "'", "''") & "' and TDSTCS='TCS'"
            ' SUM over no matching rows returns NULL, which counts as 0. The query runs twice:
            ' once for the null test and once for the value.
            longTDSTCS = IIf(IsDBNull(Getsqlvalue(strsql, Nothing)), 0, Val(Getsqlvalue(strsql, Nothing)))

            ' The stored TDSTCS total holds both kinds. Subtracting the TCS sum leaves TDS alone,
            ' e.g. 50000 total with 8000 TCS shows 42000 TDS and 8000 TCS.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(22, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TDSTCS")), 0, dtTaxDetails.Rows(0).Item("TDSTCS"))) - longTDSTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(23, 1).Value = longTDSTCS
            frmComputationDetails.sprComputationReport_Sheet1.Cells(24, 1).Value = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("AdvTaxPaid")), 0, dtTaxDetails.Rows(0).Item("AdvTaxPaid")))
            ' Row 25 is SAPaid plus TaxPaidBeforeSA, with nulls counted as 0.
            longTaxPaidBeforeSA = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("SAPaid")), 0, dtTaxDetails.Rows(0).Item("SAPaid")))
            ' A null TaxPaidBeforeSA becomes empty text here, and Val turns that into 0.
            longTaxPaidBeforeSA = longTaxPaidBeforeSA + IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString), 0, Val(dtTaxDetails.Rows(0).Item("TaxPaidBeforeSA").ToString))
            frmComputationDetails.sprComputationReport_Sheet1.Cells(25, 1).Value = longTaxPaidBeforeSA
            Dim dblTaxOrRefund As Double = 0
            dblTaxOrRefund = Val(IIf(IsDBNull(dtTaxDetails.Rows(0).Item("TaxOrRefund")), 0, dtTaxDetails.Rows(0).Item("TaxOrRefund")))

            ' The stored result is split by sign. A positive amount goes to tax payable. A
            ' negative amount goes to refund and stays negative. Zero puts 0 in both rows.
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value = IIf(dblTaxOrRefund >= 0, dblTaxOrRefund, 0)
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value = IIf(dblTaxOrRefund <= 0, dblTaxOrRefund, 0)


        End If
        ' Whenever stored minus entered is below 10, the entered figure is replaced by the stored
        ' one. Small shortfalls and every case where the entered figure is higher therefore never
        ' show red. For example, stored 12345 against entered 12340 gives 5, so 12345 is written.
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(27, 1).Value)
        End If
        If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value) < 10 Then
            frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 2).Value = Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(28, 1).Value)
        End If
        ' Set when any row is marked red.
        Dim blnLeft As Boolean = False


        ' Only rows up to the last non-empty one are checked. Rows are only ever set red here, and
        ' none is cleared.
        For intCount = 0 To frmComputationDetails.sprComputationReport_Sheet1.NonEmptyRowCount - 1
            ' The balance row allows a gap of up to 20 either way. 500020 against 500000 stays
            ' uncoloured, and 500021 turns red.
            If intCount = 17 Then
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                ElseIf Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 1).Value) - Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(17, 2).Value) > 20 Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                End If
            Else
                ' Every other row must match exactly after Val.
                If Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intCount, 1).Value) <> Val(frmComputationDetails.sprComputationReport_Sheet1.Cells(intCount, 2).Value) Then
                    frmComputationDetails.sprComputationReport_Sheet1.Rows(intCount).BackColor = Color.Red
                    blnLeft = True
                End If
            End If

        Next
        frmComputationDetails.lblName.Text = (Trim(txtFirstName.Text + " " + txtMiddleName.Text + " " + txtLastName.Text))
    End Sub

    ' From frmITR2 (frmITR2.7.vb).
    ''' <summary>
    ''' Writes Schedule80G. Each of the four donation grids uses the same columns: 0 name, 1
    ''' address, 2 city, 3 state name, 4 PIN, 5 PAN, 6 donation, 7 eligible amount.
    ''' </summary>
    Private Sub GenerateSchedule80G(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim i As Int32
        'now write 80G
        textWriter.WriteStartElement(STRVAR & "Schedule80G")
        ' A category's whole block, totals included, is omitted when its grid has no rows. Rows
        ' are read from row 0 down to NonEmptyRowCount - 1.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100Percent")
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GA_Sheet1.Cells(i, 0).Text)
                ' The PAN comes from column 5 but is written straight after the name. The element
                ' order follows the output, not the grid's column order.
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GA_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(i, 2).Text)
                ' The grid holds a state name, and EncodeState turns it into the code written
                ' here.
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GA_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GA_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GA_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            ' Category totals come from the text boxes, not from summing the rows, so they only
            ' match the rows if the form has recalculated them.
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100Percent", Val(txtElgAmtTotal80GA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtTotal80GA.Text))
            textWriter.WriteEndElement()
        End If
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentNoApprReqd")
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GB_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GB_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GB_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GB_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GB_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GB_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50Percent", Val(txtElgAmtTotal80GB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqd", Val(txtTotal80GB.Text))
            textWriter.WriteEndElement()
        End If
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100PercentApprReqd")
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GC_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GC_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GC_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GC_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GC_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GC_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100PercentApprReqd", Val(txtElgAmtTotal80GC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqd", Val(txtTotal80GC.Text))
            textWriter.WriteEndElement()
        End If
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentApprReqd")
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GD_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GD_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GD_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GD_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GD_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GD_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(i, 7).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50PercentApprReqd", Val(txtElgAmtTotal80GD.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqd", Val(txtTotal80GD.Text))
            textWriter.WriteEndElement()
        End If
        ' The overall totals are always written, even when all four category blocks were skipped.
        textWriter.WriteElementString(STRVAR & "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteEndElement()
    End Sub

    ' From frmITR2 (frmITR2.7.vb).
    ''' <summary>
    ''' Writes ScheduleCFL. Grid rows 0 to 7 are the earlier years, oldest first, and rows 8 to 11
    ''' are the summary lines. Columns 2 to 5 hold house property, short-term gain, long-term gain
    ''' and race-horse losses.
    ''' </summary>
    Private Sub GenerateScheduleCFL(ByRef textWriter As XmlTextWriter, STRVAR As String)
        Dim i As Int32
        Dim j As Int16
        'now lets generate schedule CFL - Carry forward of losses
        Dim strRow As String
        textWriter.WriteStartElement(STRVAR & "ScheduleCFL")
        ' The row position alone picks the element name. Row 0 is the eighth year back and row 7
        ' is the year just before, so inserting or reordering grid rows changes which year each
        ' loss is filed under.
        For i = 0 To 7
            ' A year is written only when its column 6 value is above zero. An empty cell compares
            ' as zero, so blank years are left out entirely.
            If sprBfCfLosses_Sheet1.Cells(i, 6).Value > 0 Then
                Select Case i
                    Case 0
                        strRow = "LossCFFromPrev8thYearFromAY"
                    Case 1
                        strRow = "LossCFFromPrev7thYearFromAY"
                    Case 2
                        strRow = "LossCFFromPrev6thYearFromAY"
                    Case 3
                        strRow = "LossCFFromPrev5thYearFromAY"
                    Case 4
                        strRow = "LossCFFromPrev4thYearFromAY"
                    Case 5
                        strRow = "LossCFFromPrev3rdYearFromAY"
                    Case 6
                        strRow = "LossCFFromPrev2ndYearFromAY"
                    Case 7
                        strRow = "LossCFFromPrevYrToAY"
                End Select
                textWriter.WriteStartElement(STRVAR & strRow)
                textWriter.WriteStartElement(STRVAR & "CarryFwdLossDetail")
                ' The filing date is optional. Text that IsDate rejects drops the element instead
                ' of failing. Parsing follows the current culture, and the output is always
                ' yyyy-MM-dd.
                If IsDate(sprBfCfLosses_Sheet1.Cells(i, 1).Text) Then
                    textWriter.WriteElementString(STRVAR & "DateOfFiling", Format(CDate(sprBfCfLosses_Sheet1.Cells(i, 1).Text), "yyyy-MM-dd"))
                End If
                textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 2).Value))
                textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 3).Value))
                textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(i, 4).Value))
                textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(i, 5).Value))
                textWriter.WriteEndElement()
                textWriter.WriteEndElement()
            End If
        Next i
        ' The four summary rows are always written, even when every amount is zero and no earlier
        ' year was written.
        For j = 8 To 11
            Select Case j
                Case 8
                    strRow = "TotalOfBFLossesEarlierYrs"
                Case 9
                    strRow = "AdjTotBFLossInBFLA"
                Case 10
                    strRow = "CurrentAYloss"
                Case 11
                    strRow = "TotalLossCFSummary"
            End Select
            textWriter.WriteStartElement(STRVAR & strRow)
            textWriter.WriteStartElement(STRVAR & "LossSummaryDetail")
            textWriter.WriteElementString(STRVAR & "HPLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 2).Value))
            textWriter.WriteElementString(STRVAR & "STCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 3).Value))
            textWriter.WriteElementString(STRVAR & "LTCGLossCF", Val(sprBfCfLosses_Sheet1.Cells(j, 4).Value))
            textWriter.WriteElementString(STRVAR & "OthSrcLossRaceHorseCF", Val(sprBfCfLosses_Sheet1.Cells(j, 5).Value))
            textWriter.WriteEndElement()
            textWriter.WriteEndElement()
        Next j
        textWriter.WriteEndElement()
    End Sub

    ' From frmITR317 (frmITR317.23.vb).
    ''' <summary>
    ''' Copies the general part of a saved return into the form's controls. Only elements that are
    ''' present are written; controls are not cleared first, so anything absent from the file keeps
    ''' its previous value. If an element appears more than once, the later one overwrites the
    ''' earlier.
    ''' </summary>
    Private Sub ImportPartA_GEN1(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' With Resume Next, a failing statement is skipped and the import carries on. A bad date
        ' or code leaves that one control unchanged, while every other field is still filled.
        ' Moving any step into its own error handling changes that behaviour.
        On Error Resume Next

        ' The search uses "//", so the root element may sit at any depth, but only the first match
        ' is read. If there is no match, the method returns and changes nothing on the form.
        Dim PartANode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If PartANode Is Nothing Then
            Exit Sub
        End If

        If (PartANode.HasChildNodes) Then
            Dim PartANodeDet As XmlNode = Nothing

            For j As Integer = 0 To PartANode.ChildNodes.Count - 1
                PartANodeDet = PartANode.ChildNodes(j)
                If Not PartANodeDet Is Nothing Then
                    ' strVar is removed from each element name so the cases can use the bare
                    ' names. For example, with strVar "p:", the name "p:PersonalInfo" becomes
                    ' "PersonalInfo". Replace removes every occurrence of strVar, not only a
                    ' leading one. Unknown names fall through every case and are ignored.
                    Select Case PartANodeDet.Name.Replace(strVar, "")

                        Case "PersonalInfo"

                            If PartANodeDet.HasChildNodes Then
                                Dim PersNodeDet As XmlNode = Nothing
                                ' Person and filing elements are matched by name, so their order
                                ' inside each group does not matter.
                                For i As Integer = 0 To PartANodeDet.ChildNodes.Count - 1
                                    PersNodeDet = PartANodeDet.ChildNodes(i)
                                    If Not PersNodeDet Is Nothing Then
                                        Select Case PersNodeDet.Name.Replace(strVar, "")

                                            Case "AssesseeName"

                                                If PersNodeDet.HasChildNodes Then
                                                    Dim AssNameNodeDetails As XmlNode = Nothing
                                                    ' The name parts are matched by element name, not by
                                                    ' position. Their order in the file does not matter,
                                                    ' and a missing part leaves its text box unchanged.
                                                    For k As Integer = 0 To PersNodeDet.ChildNodes.Count - 1
                                                        AssNameNodeDetails = PersNodeDet.ChildNodes(k)

                                                        Select Case AssNameNodeDetails.Name.Replace(strVar, "")

                                                            Case "FirstName"
                                                                txtFirstName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                            Case "MiddleName"
                                                                txtMiddleName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                            Case "SurNameOrOrgName"
                                                                txtLastName.Text = PersNodeDet.ChildNodes(k).InnerText
                                                        End Select
                                                    Next
                                                End If
                                            Case "PAN"
                                                txtPAN.Text = PersNodeDet.InnerText

                                            Case "Address"
                                                If PersNodeDet.HasChildNodes Then
                                                    Dim AdrsNodeDets As XmlNode = Nothing


                                                    For j1 As Integer = 0 To PersNodeDet.ChildNodes.Count - 1

                                                        AdrsNodeDets = PersNodeDet.ChildNodes(j1)
                                                        If Not AdrsNodeDets Is Nothing Then
                                                            Select Case AdrsNodeDets.Name.Replace(strVar, "")

                                                                Case "ResidenceNo"
                                                                    txtAddress1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "ResidenceName"
                                                                    txtAddress2.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "RoadOrStreet"
                                                                    txtAddress3.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "LocalityOrArea"
                                                                    txtAddress4.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "CityOrTownOrDistrict"
                                                                    txtCity.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "StateCode"
                                                                    ' The file holds a code here, which is passed
                                                                    ' through DecodeState before it is shown.
                                                                    cboState.Text = DecodeState(PersNodeDet.ChildNodes(j1).InnerText)
                                                                Case "CountryCode"
                                                                    ' The file holds a code here, which is passed
                                                                    ' through GetCountryName before it is shown.
                                                                    cboCountry.Text = GetCountryName(PersNodeDet.ChildNodes(j1).InnerText)
                                                                Case "PinCode"
                                                                    ' PIN and ZIP are read into separate boxes. A file
                                                                    ' may carry either one or both.
                                                                    txtPIN.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "ZipCode"
                                                                    txtZipCode.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "Phone"
                                                                    ' Phone is the only address child with its own
                                                                    ' children. The STD code and number sit one level
                                                                    ' deeper, under Phone.
                                                                    If PersNodeDet.ChildNodes(j1).HasChildNodes Then
                                                                        Dim PhoneNodeDet As XmlNode = Nothing
                                                                        For k As Integer = 0 To PersNodeDet.ChildNodes(j1).ChildNodes.Count - 1
                                                                            PhoneNodeDet = PersNodeDet.ChildNodes(j1).ChildNodes(k)

                                                                            If Not PhoneNodeDet Is Nothing Then
                                                                                Select Case PhoneNodeDet.Name.Replace(strVar, "")

                                                                                    Case "STDcode"
                                                                                        txtSTDCode.Text = PersNodeDet.ChildNodes(j1).ChildNodes(k).InnerText
                                                                                    Case "PhoneNo"

                                                                                        txtPhoneNo.Text = PersNodeDet.ChildNodes(j1).ChildNodes(k).InnerText
                                                                                End Select
                                                                            End If

                                                                        Next

                                                                    End If
                                                                Case "MobileNo"
                                                                    txtMobileNo1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "MobileNoSec"
                                                                    txtMobileNo2.Text = PersNodeDet.ChildNodes(j1).InnerText

                                                                Case "EmailAddress"
                                                                    txtEmail1.Text = PersNodeDet.ChildNodes(j1).InnerText
                                                                Case "EmailAddressSec"
                                                                    txtEmail2.Text = PersNodeDet.ChildNodes(j1).InnerText

                                                            End Select
                                                        End If
                                                    Next


                                                End If

                                            Case "DOB"
                                                ' CDate parses the stored text and Format rewrites
                                                ' it as day/month/year for the mask. For example,
                                                ' "1980-07-15" becomes "15/07/1980". If the text
                                                ' cannot be parsed, the mask keeps its old value.
                                                mskDOB.Text = Format(CDate(PersNodeDet.InnerText), "dd/MM/yyyy")
                                            Case "EmployerCategory"
                                                ' GOV and OTH are mapped to names, while PSU and NA
                                                ' are shown as the code itself. Any other value
                                                ' leaves the combo as it was.
                                                Select Case PersNodeDet.InnerText
                                                    Case "GOV"
                                                        cboEmployerCategory.Text = "Government"
                                                    Case "OTH"
                                                        cboEmployerCategory.Text = "Others"
                                                    Case "PSU", "NA"
                                                        cboEmployerCategory.Text = PersNodeDet.InnerText
                                                End Select
                                            Case "Gender"
                                                ' Only M, F, T and X are recognised. Anything else,
                                                ' including an empty value, blanks the combo rather
                                                ' than keeping the old choice.
                                                If PersNodeDet.InnerText = "M" Then
                                                    cboSex.Text = "Male"
                                                ElseIf PersNodeDet.InnerText = "F" Then
                                                    cboSex.Text = "Female"
                                                ElseIf PersNodeDet.InnerText = "T" Then
                                                    cboSex.Text = "Transgender"
                                                ElseIf PersNodeDet.InnerText = "X" Then
                                                    cboSex.Text = "Not Applicable"
                                                Else
                                                    cboSex.Text = ""
                                                End If
                                            Case "Status"
                                                ' Every value other than "I" shows as HUF, including
                                                ' an empty or unexpected code.
                                                If PersNodeDet.InnerText = "I" Then
                                                    cboStatus.Text = "Individual"
                                                Else
                                                    cboStatus.Text = "HUF"
                                                End If
                                            Case "AadhaarCardNo"
                                                txtAadharNo.Text = PersNodeDet.InnerText
                                            Case "AadhaarEnrolmentId"
                                                txtAadharId.Text = PersNodeDet.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                        Case "FilingStatus"
                            ' Filing details are matched by name like the personal ones. The
                            ' representative group is nested one level deeper.
                            If PartANodeDet.HasChildNodes Then
                                Dim FSdetNode As XmlNode = Nothing
                                For k As Integer = 0 To PartANodeDet.ChildNodes.Count - 1
                                    FSdetNode = PartANodeDet.ChildNodes(k)
                                    If Not FSdetNode Is Nothing Then
                                        Select Case FSdetNode.Name.Replace(strVar, "")
                                            Case "DesigOfficerWardorCircle"
                                                txtAssDesignation.Text = FSdetNode.InnerText
                                            Case "ReturnFileSec"
                                                Dim RetcodeIndex As String
                                                For icount As Integer = 0 To cboReturnCode.Items.Count - 1

                                                    ' Each combo item is matched on its first two
                                                    ' characters only, and the loop does not stop at a
                                                    ' hit, so the last matching item wins. For example,
                                                    ' the value "11" selects the last item whose text
                                                    ' begins with "11". If nothing matches, the combo
                                                    ' keeps its current text.
                                                    If FSdetNode.InnerText.StartsWith(cboReturnCode.Items(icount).ToString.Substring(0, 2)) Then
                                                        RetcodeIndex = cboReturnCode.Items(icount).ToString
                                                        cboReturnCode.Text = RetcodeIndex
                                                    End If
                                                Next

                                            Case "NoticeNo"
                                                txtNoticeNo.Text = FSdetNode.InnerText
                                            Case "ReturnType"
                                                ' Only O and R are mapped. Any other return type
                                                ' code leaves the combo unchanged.
                                                If FSdetNode.InnerText = "O" Then
                                                    cboReturnType.Text = "Original"
                                                ElseIf FSdetNode.InnerText = "R" Then
                                                    cboReturnType.Text = "Revised"
                                                End If
                                            Case "NoticeDateUnderSec"
                                                ' Same conversion as the birth date. A notice date
                                                ' that cannot be parsed leaves the mask unchanged.
                                                mskNoticeDate.Text = Format(CDate(FSdetNode.InnerText), "dd/MM/yyyy")
                                            Case "ReceiptNo"
                                                txtReceiptNo.Text = FSdetNode.InnerText
                                            Case "OrigRetFiledDate"
                                                ' Same conversion as the birth date. This is read
                                                ' whatever the return type, so it can be filled for
                                                ' an original return too.
                                                mskRetDate.Text = Format(CDate(FSdetNode.InnerText), "dd/MM/yyyy")
                                            Case "ResidentialStatus"
                                                ' An unrecognised or empty code falls back to
                                                ' Resident, so this combo is always set whenever the
                                                ' element is present.
                                                Select Case FSdetNode.InnerText
                                                    Case "RES"
                                                        cboResStatus.Text = "Resident"
                                                    Case "NRI"
                                                        cboResStatus.Text = "Non-Resident"
                                                    Case "NOR"
                                                        cboResStatus.Text = "R-NOR"
                                                    Case Else
                                                        cboResStatus.Text = "Resident"
                                                End Select
                                            Case "BenefitUs115HFlg"
                                                ' Any value other than "Y", including an empty one,
                                                ' shows as No.
                                                cboBenefitUs115HFlg.Text = If(FSdetNode.InnerText = "Y", "Yes", "No")

                                            Case "NotifiedUs94AFlg"
                                                ' Any value other than "Y" shows as No.
                                                If FSdetNode.InnerText = "Y" Then
                                                    cbo94AYes.Text = "Yes"
                                                Else
                                                    cbo94AYes.Text = "No"
                                                End If

                                            Case "AsseseeRepFlg"
                                                ' Only the radio for the file's answer is set here.
                                                ' The other one is not set to False in this method.
                                                If FSdetNode.InnerText = "Y" Then
                                                    rdoYes.Checked = True
                                                Else
                                                    rdoNo.Checked = True
                                                End If
                                            Case "AssesseeRep"
                                                ' Representative details are read whether or not the
                                                ' flag above was "Y". They can therefore fill the
                                                ' controls even when the flag is "N".
                                                If FSdetNode.HasChildNodes Then

                                                    For k1 As Integer = 0 To FSdetNode.ChildNodes.Count - 1
                                                        If Not FSdetNode.ChildNodes(k1) Is Nothing Then
                                                            Select Case FSdetNode.ChildNodes(k1).Name.Replace(strVar, "")
                                                                Case "RepName"
                                                                    txtReprName.Text = FSdetNode.ChildNodes(k1).InnerText
                                                                Case "RepAddress"
                                                                    txtReprAddress.Text = FSdetNode.ChildNodes(k1).InnerText
                                                                Case "RepPAN"
                                                                    mskReprPAN.Text = FSdetNode.ChildNodes(k1).InnerText
                                                            End Select
                                                        End If
                                                    Next k1
                                                End If
                                            Case "PortugeseCC5A"
                                                ' Any value other than "Y" shows as No.
                                                If FSdetNode.InnerText = "Y" Then
                                                    cboCivilCode.Text = "Yes"
                                                Else
                                                    cboCivilCode.Text = "No"
                                                End If
                                            Case "NriPEinIndia"
                                                ' Any value other than "Y" shows as No.
                                                If FSdetNode.InnerText = "Y" Then
                                                    cboPEIndiaYes.Text = "Yes"
                                                Else
                                                    cboPEIndiaYes.Text = "No"
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ' From frmITR317 (frmITR317.44.vb).
    ''' <summary>
    ''' Copies every foreign-asset entry under the schedule root into one of seven grids, one row
    ''' per entry. The grid is chosen by the entry's element name after the prefix in strVar is
    ''' removed. Each grid is filled from row 0, independently of the others.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any runtime error skips only the failing statement and carries on with the next one. An
        ' unparsable date or a failed cell write therefore leaves that cell as it was, and the
        ' rest of the entry and all later entries are still imported.
        On Error Resume Next
        ' The prefix in strVar is joined straight onto the root name, so it must carry its own
        ' separator, and nsmgr must map it. If the XPath cannot be evaluated, On Error Resume Next
        ' skips the assignment, BaseNode stays Nothing, and the next line returns without touching
        ' any grid.
        Dim BaseNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing schedule root leaves every grid exactly as it was.
        If BaseNode Is Nothing Then Return
        If BaseNode.HasChildNodes Then
            Dim FirstLevelNode As XmlNode
            ' Each grid has its own row counter, so entries of different kinds may be interleaved
            ' in the XML and each grid still fills consecutive rows.
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim k As Integer = 0
            Dim rowD As Integer = 0
            Dim rowE As Integer = 0
            Dim rowF As Integer = 0
            Dim rowG As Integer = 0
            ' This is a scratch value reused by every ownership mapping below. It is overwritten
            ' before each use, so nothing carries over between entries.
            Dim RateApplicable As String = ""
            ' ChildNodes also includes whitespace, comment and text nodes. Their names, such as
            ' "#text", match no case below and are skipped without using a row.
            For m As Integer = 0 To BaseNode.ChildNodes.Count - 1
                FirstLevelNode = BaseNode.ChildNodes(m)
                If Not FirstLevelNode Is Nothing Then
                    ' Matching is exact and case-sensitive. An element name not listed here is
                    ' ignored and does not advance any counter.
                    Select Case FirstLevelNode.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"
                            ' An entry with no child elements creates no row and leaves the
                            ' counter unchanged. The next entry of this kind then takes the same
                            ' row.
                            If FirstLevelNode.HasChildNodes Then
                                ' Rows are reused from the top, and the grid grows only when the
                                ' counter reaches its current RowCount. For example, if the grid
                                ' already holds 5 rows and the XML has 3 entries, rows 0 to 2 are
                                ' overwritten and rows 3 and 4 keep their old contents. With 7
                                ' entries, rows 5 and 6 are appended.
                                If i >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(i, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(i, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' Column indexes follow the grid layout, not the XML
                                                ' order. ZipCode and IBANSWIFTCode go to the last
                                                ' columns, 13 and 14, while the other fields sit in
                                                ' 0 to 12.
                                                sprSchITR2FAA_Sheet1.Cells(i, 13).Text = SecondLevelNode.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(i, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(i, 3).Text = SecondLevelNode.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(i, 4).Text = SecondLevelNode.InnerText
                                            Case "OwnerStatus"
                                                RateApplicable = SecondLevelNode.InnerText
                                                ' The three known codes are turned into the display
                                                ' texts exactly as spelled here. Any other code is
                                                ' written to the cell unchanged.
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(i, 5).Text = RateApplicable
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(i, 6).Text = SecondLevelNode.InnerText
                                            Case "IBANSWIFTCode"
                                                sprSchITR2FAA_Sheet1.Cells(i, 14).Text = SecondLevelNode.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the XML date and Format rewrites it
                                                ' as day/month/year. For example, "2015-04-01" is
                                                ' shown as "01/04/2015". If CDate fails, the cell is
                                                ' not assigned at all.
                                                sprSchITR2FAA_Sheet1.Cells(i, 7).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads only the leading number and always uses
                                                ' '.' as the decimal separator, whatever the
                                                ' culture. For example, "12500.50" gives 12500.5,
                                                ' "1,200" gives 1, and text with no leading digits
                                                ' gives 0.
                                                sprSchITR2FAA_Sheet1.Cells(i, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(i, 9).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(i, 10).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(i, 11).Text = SecondLevelNode.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(i, 12).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The counter advances only after all fields of the entry are
                                ' written, so the next entry of this kind lands on the following
                                ' row.
                                i = i + 1
                            End If
                        Case "DetailsFinancialInterest"
                            If FirstLevelNode.HasChildNodes Then
                                ' This follows the same reuse-then-grow rule as the bank-account
                                ' grid, using the counter j.
                                If j >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(j, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(j, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' ZipCode goes to column 13, after the income
                                                ' fields, rather than next to the country columns.
                                                sprITR2SchFAB_Sheet1.Cells(j, 13).Text = SecondLevelNode.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 2).Text = SecondLevelNode.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 3).Text = SecondLevelNode.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 4).Text = SecondLevelNode.InnerText
                                            Case "NatureOfInt"
                                                RateApplicable = SecondLevelNode.InnerText
                                                ' In this schedule the direct-holding code is
                                                ' "DIRECT", not "OWNER". An "OWNER" value here is
                                                ' written through as received.
                                                If (RateApplicable = "DIRECT") Then
                                                    RateApplicable = "Direct"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(j, 5).Text = RateApplicable
                                            Case "DateHeld"
                                                sprITR2SchFAB_Sheet1.Cells(j, 6).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAB_Sheet1.Cells(j, 7).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(j, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(j, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(j, 10).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(j, 11).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(j, 12).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                j = j + 1
                            End If
                        Case "DetailsImmovableProperty"
                            If FirstLevelNode.HasChildNodes Then
                                If k >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(k, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(k, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' In this grid ZipCode is column 11, the last one.
                                                ' The other fields occupy 0 to 10.
                                                sprITR2SchFAC_Sheet1.Cells(k, 11).Text = SecondLevelNode.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(k, 2).Text = SecondLevelNode.InnerText
                                            Case "Ownership"
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(k, 3).Text = RateApplicable
                                            Case "DateOfAcq"
                                                sprITR2SchFAC_Sheet1.Cells(k, 4).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(k, 5).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(k, 6).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(k, 7).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(k, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(k, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(k, 10).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                k = k + 1
                            End If
                        Case "DetailsOthAssets"
                            If FirstLevelNode.HasChildNodes Then
                                ' rowD follows the same reuse-then-grow rule, so existing rows
                                ' beyond the imported count are kept.
                                If rowD >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 11).Text = SecondLevelNode.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 2).Text = SecondLevelNode.InnerText
                                            Case "Ownership"
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 3).Text = RateApplicable
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 4).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 5).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 6).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 7).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 10).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowD = rowD + 1
                            End If
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If FirstLevelNode.HasChildNodes Then
                                If rowE >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 0).Text = SecondLevelNode.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 1).Text = SecondLevelNode.InnerText
                                            Case "CountryName"
                                                ' In this grid, institution name and address lead,
                                                ' and the country fields go to the end: country in
                                                ' columns 10 and 11, zip in column 12.
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 10).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 11).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 12).Text = SecondLevelNode.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 2).Text = SecondLevelNode.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 3).Text = SecondLevelNode.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                ' Only the peak balance is converted with Val. The
                                                ' income amounts in columns 6 and 7 are copied as
                                                ' text exactly as received.
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 4).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncAccuredTaxFlag"
                                                ' Every value other than exactly "Y"
                                                ' (case-sensitive) is shown as "No". If the flag
                                                ' element is absent, this case is not reached and
                                                ' the cell is left unchanged.
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                ' These are stored as raw text, not as numbers, so
                                                ' no Val conversion applies to them.
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 6).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 7).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 8).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 9).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowE = rowE + 1
                            End If
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If FirstLevelNode.HasChildNodes Then
                                If rowF >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' ZipCode is column 16, the last one, after the
                                                ' offered-income fields.
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 16).Text = SecondLevelNode.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 3).Text = SecondLevelNode.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 4).Text = SecondLevelNode.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 5).Text = SecondLevelNode.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 6).Text = SecondLevelNode.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 7).Text = SecondLevelNode.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 8).Text = SecondLevelNode.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 9).Text = SecondLevelNode.InnerText
                                            Case "DateHeld"
                                                ' The same parsing rule as the other date fields
                                                ' applies: text that CDate cannot parse leaves
                                                ' column 10 unchanged.
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 10).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "IncDrvTaxFlag"
                                                ' Only "Y" and "N" are translated. Any other value
                                                ' leaves column 11 with whatever it held before,
                                                ' unlike schedule E, where everything that is not
                                                ' "Y" becomes "No".
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "Yes"
                                                ElseIf SecondLevelNode.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "No"
                                                End If
                                            Case "IncDrvFromTrust"
                                                ' These income amounts are written as text, not
                                                ' converted with Val like the amounts in schedules A
                                                ' to D.
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 12).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 13).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 14).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 15).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowF = rowF + 1
                            End If
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If FirstLevelNode.HasChildNodes Then
                                ' rowG follows the same reuse-then-grow rule as the other six
                                ' grids.
                                If rowG >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' ZipCode is column 10, after the offered-income
                                                ' fields.
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 10).Text = SecondLevelNode.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 3).Text = SecondLevelNode.InnerText
                                            Case "IncDerived"
                                                ' The derived income amount is stored as text
                                                ' without numeric conversion.
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 4).Text = SecondLevelNode.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 5).Text = SecondLevelNode.InnerText
                                            Case "IncDrvTaxFlag"
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "Yes"
                                                ElseIf SecondLevelNode.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 7).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 8).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 9).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowG = rowG + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ' From frmITR317 (frmITR317.3.vb).
    Dim blnLoadFormITR As Boolean

    ' From frmITR317 (frmITR317.3.vb).
    Dim blnNonAck As Boolean

    ' From frmITR317 (frmITR317.19.vb).
    Dim blnSaveReturn As Boolean

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

    ' From frmITR317 (frmITR317.3.vb).
    Dim strAckDate As String

    ' From frmITR317 (frmITR317.3.vb).
    Dim strAckNo As String

    ' From frmITR317 (frmITR317.3.vb).
    Public strAssessmentYear As String

    ' From frmITR317 (frmITR317.3.vb).
    Public streReturnFile As String

    ' From frmITR317 (frmITR317.52.vb).
    Public streReturnFileDefective As String

    ' From frmITR317 (frmITR317.52.vb).
    Public streReturnFileIntimation As String

    ' From frmITR317 (frmITR317.52.vb).
    Public streReturnFileRevised As String

    ' From frmITR317 (frmITR317.15.Designer.vb).
    Friend WithEvents cboPEIndiaYes As System.Windows.Forms.ComboBox

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents sprBPSetOff_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents sprSchBP_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents txtPFFromSpecifiedBusiness As System.Windows.Forms.TextBox

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents txtPFFromSpeculativeBusiness As System.Windows.Forms.TextBox

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents txtPGFromBusiness As System.Windows.Forms.TextBox

    ' From frmITR317 (frmITR317.50.vb).
    Private Sub sprSCHAMT_Change(ByVal eventSender As System.Object, ByVal eventArgs As FarPoint.Win.Spread.ChangeEventArgs) Handles sprSCHAMT.Change
        ' Deemed income is 18.5% of cell (6,3), but only when cell (5,3) is positive and cell
        ' (6,3) is over 2,000,000. Otherwise it is 0. Val turns blank or non-numeric cells into 0.
        ' For example, 3,000,000 gives 555,000.
        If Val(sprSCHAMT_Sheet1.Cells(5, 3).Value) > 0 And Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) > 2000000 Then
            ' Math.Round with no mode rounds halves to the nearest even number, so 0.5 becomes 0
            ' and 1.5 becomes 2.
            sprSCHAMT_Sheet1.Cells(7, 3).Value = Math.Round(Val(sprSCHAMT_Sheet1.Cells(6, 3).Value) * 0.185)
        Else : sprSCHAMT_Sheet1.Cells(7, 3).Value = 0
        End If
        ' Negative results are clamped to 0 before they reach the text box.
        txtdeemedIncome.Text = IIf(Val(sprSCHAMT_Sheet1.Cells(7, 3).Value) < 0, 0, Val(sprSCHAMT_Sheet1.Cells(7, 3).Value))
    End Sub

    ' From frmITR317 (frmITR317.9.Designer.vb).
    Friend WithEvents sprSCHAMT_Sheet1 As FarPoint.Win.Spread.SheetView

    ' From frmITR317 (frmITR317.13.Designer.vb).
    Friend WithEvents txtDeduction10A As System.Windows.Forms.TextBox

    ' From frmITR317 (frmITR317.9.Designer.vb).
    Friend WithEvents sprSCHAMT As FarPoint.Win.Spread.FpSpread

End Class
