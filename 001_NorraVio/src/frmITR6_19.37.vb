' Serialises the form's donation grids and total boxes into XML through a caller-supplied
' XmlTextWriter. It writes one Schedule80G element holding up to four donee-category blocks, then
' optional Schedule80GGA and Schedule80RA elements as siblings after it. Each grid row becomes a
' donee record with a nested address, and each block ends with totals read from text boxes. Every
' element name is built by prepending the caller's prefix string, so the caller decides the name
' form while the writer stays positioned wherever the caller left it.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Appends to the writer's current position and leaves it there, since every start element is
    ''' closed before return. STRVAR is concatenated in front of each local name: a prefix "p:"
    ''' turns "DoneeName" into "p:DoneeName".
    ''' </summary>
    Private Sub GenerateSchedule80G_80RA(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Schedule80G is opened unconditionally and closed after the 80G grand totals, so it
        ' appears even when all four grids are empty, holding only the four grand-total elements.
        textWriter.WriteStartElement(STRVAR & "Schedule80G")

        ' Loop index shared by every grid loop below; each For resets it to zero.
        Dim ctr As Integer
        ' A category block is emitted only when its grid has at least one non-empty row; otherwise
        ' the whole block, totals included, is omitted.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100Percent")
            ' Rows are read from index 0 up to NonEmptyRowCount minus 1, so filled rows are
            ' expected to start at the top of the sheet.
            For ctr = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeDetail")
                textWriter.WriteElementString(STRVAR & "DoneeName", spr80GA_Sheet1.Cells(ctr, 0).Text)
                ' PAN comes from column 5 but is written before the address from columns 1 to 4:
                ' element order follows the write order here, not the column order.
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GA_Sheet1.Cells(ctr, 5).Text)

                ' Nested AddressDetail must be closed before the amount elements so the amounts
                ' stay children of DoneeDetail rather than of the address.
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GA_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(ctr, 2).Text)
                ' State text from column 3 is passed through EncodeState rather than written as
                ' displayed.
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GA_Sheet1.Cells(ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GA_Sheet1.Cells(ctr, 4).Text)
                ' Closes AddressDetail; removing or reordering this end call would nest every
                ' following element one level too deep.
                textWriter.WriteEndElement()

                ' Val parses the leading number of the cell value and the Double result is
                ' converted to text: "1500" gives 1500, " 1 000" gives 1000 because spaces are
                ' skipped, "12abc" gives 12, and non-numeric text gives 0.
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GA_Sheet1.Cells(ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GA_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "DonationElgAmt", Val(spr80GA_Sheet1.Cells(ctr, 9).Value))
                ' Closes DoneeDetail for this row; each loop pass must leave the writer at the
                ' category element.
                textWriter.WriteEndElement()
            Next
            ' Category totals come from the form's text boxes, not from summing the rows, so the
            ' written total is whatever the box shows and is not checked against the row amounts.
            textWriter.WriteElementString(STRVAR & "TotDon100PercentCash", Val(txtCashDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtAmtDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotElgDon100Percent", Val(txtELgAmtDonationA.Text))
            ' Closes the category element only inside the If, matching the start element that was
            ' also written only when rows exist.
            textWriter.WriteEndElement()
        End If
        ' Same row layout as the first grid: columns 0 to 5 hold name, address, city, state, pin
        ' and PAN, and columns 6 to 9 hold cash, other-mode, total and eligible amounts.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentNoApprReqd")
            For ctr = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeDetail")
                textWriter.WriteElementString(STRVAR & "DoneeName", spr80GB_Sheet1.Cells(ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GB_Sheet1.Cells(ctr, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GB_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GB_Sheet1.Cells(ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GB_Sheet1.Cells(ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GB_Sheet1.Cells(ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GB_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "DonationElgAmt", Val(spr80GB_Sheet1.Cells(ctr, 9).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotElgDon50PercentNoApprReqd", Val(txtELgAmtDonationB.Text))
            textWriter.WriteEndElement()
        End If
        ' Third category uses the same column layout and row structure as the two above.
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100PercentApprReqd")
            For ctr = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeDetail")
                textWriter.WriteElementString(STRVAR & "DoneeName", spr80GC_Sheet1.Cells(ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GC_Sheet1.Cells(ctr, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GC_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GC_Sheet1.Cells(ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GC_Sheet1.Cells(ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GC_Sheet1.Cells(ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GC_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "DonationElgAmt", Val(spr80GC_Sheet1.Cells(ctr, 9).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtAmtDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotElgDon100Percent", Val(txtELgAmtDonationC.Text))
            textWriter.WriteEndElement()
        End If

        ' Fourth category, again with the same ten-column layout.
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentApprReqd")
            For ctr = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeDetail")
                textWriter.WriteElementString(STRVAR & "DoneeName", spr80GD_Sheet1.Cells(ctr, 0).Text)
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GD_Sheet1.Cells(ctr, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GD_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GD_Sheet1.Cells(ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GD_Sheet1.Cells(ctr, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GD_Sheet1.Cells(ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GD_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "DonationElgAmt", Val(spr80GD_Sheet1.Cells(ctr, 9).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotElgDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
            textWriter.WriteEndElement()
        End If

        ' Grand totals are written after all four category blocks and still inside Schedule80G,
        ' taken from their own text boxes rather than added up from the category totals.
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteElementString(STRVAR & "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))
        ' Ends Schedule80G, so the two schedules below are written as its siblings, not its
        ' children.
        textWriter.WriteEndElement()

        ' This grid has one extra leading column, shifting every field one place right: name is
        ' column 1, PAN column 6 and the eligible amount column 10.
        If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Schedule80GGA")
            For ctr = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DonationDtlsSciRsrchRuralDev")
                ' Clause value is written as the raw cell value without Val, so it is not coerced
                ' to a number like the amounts are.
                textWriter.WriteElementString(STRVAR & "RelevantClauseUndrDedClaimed", spr80GGA_Sheet1.Cells(ctr, 0).Value)
                textWriter.WriteElementString(STRVAR & "NameOfDonee", spr80GGA_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GGA_Sheet1.Cells(ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GGA_Sheet1.Cells(ctr, 3).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GGA_Sheet1.Cells(ctr, 4).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GGA_Sheet1.Cells(ctr, 5).Text)
                textWriter.WriteEndElement()
                ' Unlike the 80G rows, PAN is written after the address here, matching this grid's
                ' column order.
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GGA_Sheet1.Cells(ctr, 6).Text)
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GGA_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GGA_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GGA_Sheet1.Cells(ctr, 9).Value))
                ' Eligible amount uses a different element name than DonationElgAmt in the 80G
                ' rows.
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GGA_Sheet1.Cells(ctr, 10).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            textWriter.WriteElementString(STRVAR & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            textWriter.WriteEndElement()
        End If

        ' Schedule80RA is emitted only when its grid has rows, with the same ten-column layout as
        ' the 80G grids but PAN written after the address.
        If spr80RA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Schedule80RA")
            For ctr = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DonationDtlsSciRsrchRuralDev")
                textWriter.WriteElementString(STRVAR & "NameOfDonee", spr80RA_Sheet1.Cells(ctr, 0).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80RA_Sheet1.Cells(ctr, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80RA_Sheet1.Cells(ctr, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80RA_Sheet1.Cells(ctr, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80RA_Sheet1.Cells(ctr, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80RA_Sheet1.Cells(ctr, 5).Text)
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80RA_Sheet1.Cells(ctr, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80RA_Sheet1.Cells(ctr, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80RA_Sheet1.Cells(ctr, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80RA_Sheet1.Cells(ctr, 9).Value))
                textWriter.WriteEndElement()
            Next
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            textWriter.WriteElementString(STRVAR & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            ' Closes Schedule80RA; the writer ends at the same depth it had on entry.
            textWriter.WriteEndElement()
        End If

    End Sub

End Class
