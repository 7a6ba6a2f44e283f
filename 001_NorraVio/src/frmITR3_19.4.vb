' Writes the Schedule80G and Schedule80RA sections of an XML document from five spreadsheet grids
' and a set of total text boxes on the form. Four grids each become one optional group of donee
' records inside Schedule80G, followed by grand totals. The fifth grid becomes a separate
' Schedule80RA element after Schedule80G is closed. Every element name is built by prefixing the
' caller's STRVAR string, and each start element is paired with an end element, so the caller's
' writer is left at the same nesting depth it had on entry.
Imports System.Xml
Imports System.IO

Imports Microsoft.Office.Interop

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller's writer must already be positioned where Schedule80G may appear, because this
    ''' method writes into it directly and never flushes or closes it. STRVAR is concatenated
    ''' verbatim in front of every element name, so an empty string gives unprefixed names.
    ''' </summary>
    Private Sub GenerateSchedule80G_80RA(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' This element is always opened and, further down, always closed, even when all four grids
        ' are empty; in that case it holds only the four grand-total elements.
        textWriter.WriteStartElement(STRVAR & "Schedule80G")

        ' A grid with no filled rows produces no group element at all, so its totals are omitted
        ' too.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100Percent")
            ' Rows are read by index from 0 up to the filled-row count minus one, so every filled
            ' row is written only when the filled rows sit together from the top of the grid. For
            ' example, three filled rows in positions 0, 1 and 3 would write rows 0 to 2.
            For rCnt = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GA_Sheet1.Cells(rCnt, 0).Text)

                ' The grid's column order and the output order differ: the PAN is in column 5 but
                ' is written right after the name and before the address. The sequence of these
                ' calls alone fixes the element order in the XML.
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GA_Sheet1.Cells(rCnt, 5).Text)

                ' The address columns 1 to 4 are grouped under one nested element. The state
                ' cell's text is passed through EncodeState rather than being written as typed.
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GA_Sheet1.Cells(rCnt, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(rCnt, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GA_Sheet1.Cells(rCnt, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GA_Sheet1.Cells(rCnt, 4).Text)
                textWriter.WriteEndElement()

                ' Columns 6 to 9 hold the amounts. Val keeps only the leading numeric characters
                ' and returns a number, which is implicitly turned back into text. A blank cell
                ' therefore writes 0, 2500 writes 2500, and 1,000 writes 1.
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GA_Sheet1.Cells(rCnt, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(rCnt, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GA_Sheet1.Cells(rCnt, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GA_Sheet1.Cells(rCnt, 9).Value))
                ' This closes DoneeWithPan; the address element was already closed above, so each
                ' row's record is complete before the next row starts.
                textWriter.WriteEndElement()
            Next rCnt

            ' The group totals are taken from the form's text boxes as they stand, not summed from
            ' the rows written above. They match the rows only if those boxes already hold the
            ' sums when this method runs.
            textWriter.WriteElementString(STRVAR & "TotDon100PercentCash", Val(txtCashDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100Percent", Val(txtAmtDonationA.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100Percent", Val(txtELgAmtDonationA.Text))
            ' This closes the group element opened before the loop. It must stay inside the If
            ' block so that an omitted group leaves no stray end tag.
            textWriter.WriteEndElement()
        End If

        ' This is the same row layout and column mapping as the first grid, under a different
        ' group name and with its own total boxes.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentNoApprReqd")
            For rCnt = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GB_Sheet1.Cells(rCnt, 0).Text)

                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GB_Sheet1.Cells(rCnt, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GB_Sheet1.Cells(rCnt, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(rCnt, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GB_Sheet1.Cells(rCnt, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GB_Sheet1.Cells(rCnt, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GB_Sheet1.Cells(rCnt, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(rCnt, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GB_Sheet1.Cells(rCnt, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GB_Sheet1.Cells(rCnt, 9).Value))
                textWriter.WriteEndElement()
            Next rCnt

            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50Percent", Val(txtELgAmtDonationB.Text))
            textWriter.WriteEndElement()
        End If

        ' The third grid follows the identical ten-column layout, and the same rules for empty
        ' grids and Val parsing apply.
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don100PercentApprReqd")
            For rCnt = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GC_Sheet1.Cells(rCnt, 0).Text)

                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GC_Sheet1.Cells(rCnt, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GC_Sheet1.Cells(rCnt, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(rCnt, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GC_Sheet1.Cells(rCnt, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GC_Sheet1.Cells(rCnt, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GC_Sheet1.Cells(rCnt, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(rCnt, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GC_Sheet1.Cells(rCnt, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GC_Sheet1.Cells(rCnt, 9).Value))
                textWriter.WriteEndElement()
            Next rCnt

            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
            textWriter.WriteEndElement()
        End If

        ' The fourth grid uses the same structure. Its first total is read from a box whose name
        ' ends in a lowercase d, which must match the control's declared name.
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Don50PercentApprReqd")
            For rCnt = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DoneeWithPan")
                textWriter.WriteElementString(STRVAR & "DoneeWithPanName", spr80GD_Sheet1.Cells(rCnt, 0).Text)

                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80GD_Sheet1.Cells(rCnt, 5).Text)

                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80GD_Sheet1.Cells(rCnt, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(rCnt, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80GD_Sheet1.Cells(rCnt, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80GD_Sheet1.Cells(rCnt, 4).Text)
                textWriter.WriteEndElement()

                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80GD_Sheet1.Cells(rCnt, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(rCnt, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80GD_Sheet1.Cells(rCnt, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80GD_Sheet1.Cells(rCnt, 9).Value))
                textWriter.WriteEndElement()
            Next rCnt

            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
            textWriter.WriteElementString(STRVAR & "TotEligibleDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
            textWriter.WriteEndElement()
        End If

        ' The grand totals are written whether or not any group was present, again read from text
        ' boxes rather than computed here.
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
        textWriter.WriteElementString(STRVAR & "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteElementString(STRVAR & "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))
        ' This ends Schedule80G. Everything after it is written as a sibling of Schedule80G, not
        ' as its child.
        textWriter.WriteEndElement()

        ' Schedule80RA is written only when its grid has filled rows. The rows use the same column
        ' numbers, but each record is wrapped in a different element and uses a different name
        ' element.
        If spr80RA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(STRVAR & "Schedule80RA")
            For rCnt = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(STRVAR & "DonationDtlsSciRsrchRuralDev")
                textWriter.WriteElementString(STRVAR & "NameOfDonee", spr80RA_Sheet1.Cells(rCnt, 0).Text)
                textWriter.WriteStartElement(STRVAR & "AddressDetail")
                textWriter.WriteElementString(STRVAR & "AddrDetail", spr80RA_Sheet1.Cells(rCnt, 1).Text)
                textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", spr80RA_Sheet1.Cells(rCnt, 2).Text)
                textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(spr80RA_Sheet1.Cells(rCnt, 3).Text))
                textWriter.WriteElementString(STRVAR & "PinCode", spr80RA_Sheet1.Cells(rCnt, 4).Text)
                textWriter.WriteEndElement()
                ' Here the PAN is written after the address group, unlike the Schedule80G records,
                ' where it precedes the address.
                textWriter.WriteElementString(STRVAR & "DoneePAN", spr80RA_Sheet1.Cells(rCnt, 5).Text)
                textWriter.WriteElementString(STRVAR & "DonationAmtCash", Val(spr80RA_Sheet1.Cells(rCnt, 6).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmtOtherMode", Val(spr80RA_Sheet1.Cells(rCnt, 7).Value))
                textWriter.WriteElementString(STRVAR & "DonationAmt", Val(spr80RA_Sheet1.Cells(rCnt, 8).Value))
                textWriter.WriteElementString(STRVAR & "EligibleDonationAmt", Val(spr80RA_Sheet1.Cells(rCnt, 9).Value))
                textWriter.WriteEndElement()
            Next

            ' The closing totals for this section come from four separate text boxes and use their
            ' own element names, written in cash, other mode, total and eligible order.
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            textWriter.WriteElementString(STRVAR & "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            textWriter.WriteElementString(STRVAR & "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            textWriter.WriteEndElement()
        End If

    End Sub

End Class
