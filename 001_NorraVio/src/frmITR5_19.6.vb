' Writes the donation schedules of an income-tax return as XML through the form's shared
' XmlTextWriter. It reads FarPoint Spread sheets and summary text boxes on the form.
' GenerateSchedule80G_80GGA_80RA emits three sibling blocks in a fixed order: Schedule80G with up
' to four donation groups, then Schedule80GGA, then Schedule80RA. The writer must already be open
' and positioned inside a parent element before the method runs. The method never flushes or
' closes the writer; it only balances the start and end elements it writes itself.
Imports System.IO
Imports System.Data.OleDb
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports FarPoint.Win.Spread


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Shared with the rest of the form: whichever code creates the writer and opens the parent
    ''' element must do so before this method is called, and must close the document afterwards.
    ''' </summary>
    Private textWriter As System.Xml.XmlTextWriter
    ''' <summary>
    ''' Prepended to every element name written here, so changing it renames all of the schedule
    ''' elements at once.
    ''' </summary>
    Dim strVar As String

    ''' <summary>
    ''' Each donee row becomes one detail element holding name, PAN, a nested address and four
    ''' amounts; the group totals come from text boxes rather than from summing rows. Amounts go
    ''' through Val, so blank or non-numeric input is written as 0 and text stops at the first
    ''' unrecognised character (for example "1,500" yields 1). Numbers reach WriteElementString
    ''' through implicit Double-to-String conversion.
    ''' </summary>
    Private Sub GenerateSchedule80G_80GGA_80RA()

        ' Schedule80G is always opened, even when all four donation sheets are empty; in that case
        ' it holds only the four overall totals written at its end.
        textWriter.WriteStartElement(strVar + "Schedule80G")

        ' A group element is written only when its sheet has rows, so an empty sheet produces no
        ' empty container.
        If spr80GA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Don100Percent")
            ' Rows are read from index 0 upward, and the order of rows in the grid becomes the
            ' order of DoneeDetail elements.
            For i = 0 To spr80GA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DoneeDetail")
                textWriter.WriteElementString(strVar + "DoneeName", spr80GA_Sheet1.Cells(i, 0).Text)
                ' PAN sits in column 5 of the sheet but is written straight after the name. The
                ' element order follows the order of these calls, not the order of the columns.
                textWriter.WriteElementString(strVar + "DoneePAN", spr80GA_Sheet1.Cells(i, 5).Text)
                ' The address fields occupy columns 1 to 4 and are wrapped in their own
                ' AddressDetail element, which the next WriteEndElement closes before the amounts
                ' are written.
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80GA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80GA_Sheet1.Cells(i, 2).Text)
                ' The state cell is the only text cell passed through EncodeState; every other
                ' text cell is written as displayed.
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80GA_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80GA_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                ' Amounts read the cell Value instead of its formatted Text, so display formatting
                ' such as separators does not reach Val.
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80GA_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80GA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80GA_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "DonationElgAmt", Val(spr80GA_Sheet1.Cells(i, 9).Value))
                ' Closes DoneeDetail. Each end call closes the most recently opened element, so
                ' removing or adding a start or end call here shifts every later element into the
                ' wrong parent.
                textWriter.WriteEndElement()
            Next i
            ' The group totals are taken as typed or computed into the text boxes, and are not
            ' checked against the rows written above.
            textWriter.WriteElementString(strVar + "TotDon100PercentCash", Val(txtCashDonationA.Text))
            textWriter.WriteElementString(strVar + "TotDon100PercentOtherMode", Val(txtOthDonationA.Text))
            textWriter.WriteElementString(strVar + "TotDon100Percent", Val(txtAmtDonationA.Text))
            textWriter.WriteElementString(strVar + "TotElgDon100Percent", Val(txtELgAmtDonationA.Text))
            textWriter.WriteEndElement()
        End If

        ' Repeats the same layout and column map as the first group for the second sheet, under
        ' its own group and total element names.
        If spr80GB_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Don50PercentNoApprReqd")
            For i = 0 To spr80GB_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DoneeDetail")
                textWriter.WriteElementString(strVar + "DoneeName", spr80GB_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(strVar + "DoneePAN", spr80GB_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80GB_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80GB_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80GB_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80GB_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80GB_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80GB_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80GB_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "DonationElgAmt", Val(spr80GB_Sheet1.Cells(i, 9).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(strVar + "TotDon50PercentNoApprReqdCash", Val(txtCashDonationB.Text))
            textWriter.WriteElementString(strVar + "TotDon50PercentNoApprReqdOtherMode", Val(txtOthDonationB.Text))
            textWriter.WriteElementString(strVar + "TotDon50PercentNoApprReqd", Val(txtAmtDonationB.Text))
            textWriter.WriteElementString(strVar + "TotElgDon50PercentNoApprReqd", Val(txtELgAmtDonationB.Text))
            textWriter.WriteEndElement()
        End If

        ' Third group, with the same column layout as the previous two.
        If spr80GC_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Don100PercentApprReqd")
            For i = 0 To spr80GC_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DoneeDetail")
                textWriter.WriteElementString(strVar + "DoneeName", spr80GC_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(strVar + "DoneePAN", spr80GC_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80GC_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80GC_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80GC_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80GC_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80GC_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80GC_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80GC_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "DonationElgAmt", Val(spr80GC_Sheet1.Cells(i, 9).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(strVar + "TotDon100PercentApprReqdCash", Val(txtCashDonationC.Text))
            textWriter.WriteElementString(strVar + "TotDon100PercentApprReqdOtherMode", Val(txtOthDonationC.Text))
            textWriter.WriteElementString(strVar + "TotDon100PercentApprReqd", Val(txtAmtDonationC.Text))
            textWriter.WriteElementString(strVar + "TotElgDon100PercentApprReqd", Val(txtELgAmtDonationC.Text))
            textWriter.WriteEndElement()
        End If

        ' Fourth group; its cash total below is read from a control whose name ends in a lowercase
        ' d, which Visual Basic resolves without regard to case.
        If spr80GD_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Don50PercentApprReqd")
            For i = 0 To spr80GD_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DoneeDetail")
                textWriter.WriteElementString(strVar + "DoneeName", spr80GD_Sheet1.Cells(i, 0).Text)
                textWriter.WriteElementString(strVar + "DoneePAN", spr80GD_Sheet1.Cells(i, 5).Text)
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80GD_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80GD_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80GD_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80GD_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80GD_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80GD_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80GD_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "DonationElgAmt", Val(spr80GD_Sheet1.Cells(i, 9).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(strVar + "TotDon50PercentApprReqdCash", Val(txtCashDonationd.Text))
            textWriter.WriteElementString(strVar + "TotDon50PercentApprReqdOtherMode", Val(txtOthDonationD.Text))
            textWriter.WriteElementString(strVar + "TotDon50PercentApprReqd", Val(txtAmtDonationD.Text))
            textWriter.WriteElementString(strVar + "TotElgDon50PercentApprReqd", Val(txtELgAmtDonationD.Text))
            textWriter.WriteEndElement()
        End If

        ' The overall 80G totals are written whether or not any group above was written.
        textWriter.WriteElementString(strVar + "TotalDonationsUs80GCash", Val(txtTotalCashDonat80G.Text))
        textWriter.WriteElementString(strVar + "TotalDonationsUs80GOtherMode", Val(txtTotalOthDonat80G.Text))
        textWriter.WriteElementString(strVar + "TotalDonationsUs80G", Val(txtTotalDonations.Text))
        textWriter.WriteElementString(strVar + "TotalEligibleDonationsUs80G", Val(txtTotalElgDonation.Text))
        ' Closes Schedule80G; the 80GGA and 80RA blocks that follow are its siblings, not its
        ' children.
        textWriter.WriteEndElement()

        ' Schedule80GGA is written only when its sheet has rows, so with an empty sheet the
        ' element is left out entirely.
        If spr80GGA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Schedule80GGA")
            ' This sheet has one extra leading column, so every field sits one column further
            ' right than in the 80G sheets: clause 0, name 1, address 2 to 5, PAN 6, amounts 7 to
            ' 10.
            For i = 0 To spr80GGA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DonationDtlsSciRsrchRuralDev")
                ' The clause is read from the cell Value rather than its Text, so the stored value
                ' of the cell is written instead of its displayed caption.
                textWriter.WriteElementString(strVar + "RelevantClauseUndrDedClaimed", CStr(spr80GGA_Sheet1.Cells(i, 0).Value))
                textWriter.WriteElementString(strVar + "NameOfDonee", spr80GGA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80GGA_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80GGA_Sheet1.Cells(i, 3).Text)
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80GGA_Sheet1.Cells(i, 4).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80GGA_Sheet1.Cells(i, 5).Text)
                textWriter.WriteEndElement()
                ' Unlike the 80G groups, PAN is written after the address here, matching the
                ' column order.
                textWriter.WriteElementString(strVar + "DoneePAN", spr80GGA_Sheet1.Cells(i, 6).Text)
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80GGA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80GGA_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80GGA_Sheet1.Cells(i, 9).Value))
                ' The last amount element here is named EligibleDonationAmt, not DonationElgAmt as
                ' in the 80G groups.
                textWriter.WriteElementString(strVar + "EligibleDonationAmt", Val(spr80GGA_Sheet1.Cells(i, 10).Value))
                textWriter.WriteEndElement()
            Next i
            textWriter.WriteElementString(strVar + "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            textWriter.WriteElementString(strVar + "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            textWriter.WriteElementString(strVar + "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            textWriter.WriteElementString(strVar + "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))
            textWriter.WriteEndElement()
        End If

        ' Written only when the sheet has rows; its columns follow the 80G layout: name 0, address
        ' 1 to 4, PAN 5, amounts 6 to 9.
        If spr80RA_Sheet1.NonEmptyRowCount > 0 Then
            textWriter.WriteStartElement(strVar + "Schedule80RA")
            For i = 0 To spr80RA_Sheet1.NonEmptyRowCount - 1
                textWriter.WriteStartElement(strVar + "DonationDtlsSciRsrchRuralDev")
                ' There is no clause column, so the row element opens directly with the donee
                ' name.
                textWriter.WriteElementString(strVar + "NameOfDonee", spr80RA_Sheet1.Cells(i, 0).Text)
                textWriter.WriteStartElement(strVar + "AddressDetail")
                textWriter.WriteElementString(strVar + "AddrDetail", spr80RA_Sheet1.Cells(i, 1).Text)
                textWriter.WriteElementString(strVar + "CityOrTownOrDistrict", spr80RA_Sheet1.Cells(i, 2).Text)
                textWriter.WriteElementString(strVar + "StateCode", EncodeState(spr80RA_Sheet1.Cells(i, 3).Text))
                textWriter.WriteElementString(strVar + "PinCode", spr80RA_Sheet1.Cells(i, 4).Text)
                textWriter.WriteEndElement()
                ' PAN follows the address, as in the 80GGA block.
                textWriter.WriteElementString(strVar + "DoneePAN", spr80RA_Sheet1.Cells(i, 5).Text)
                textWriter.WriteElementString(strVar + "DonationAmtCash", Val(spr80RA_Sheet1.Cells(i, 6).Value))
                textWriter.WriteElementString(strVar + "DonationAmtOtherMode", Val(spr80RA_Sheet1.Cells(i, 7).Value))
                textWriter.WriteElementString(strVar + "DonationAmt", Val(spr80RA_Sheet1.Cells(i, 8).Value))
                textWriter.WriteElementString(strVar + "EligibleDonationAmt", Val(spr80RA_Sheet1.Cells(i, 9).Value))

                textWriter.WriteEndElement()
            Next i
            ' The totals written in this block are read from the same text boxes that the 80GGA
            ' block reads.
            textWriter.WriteElementString(strVar + "TotalDonationAmtCash80GGA", Val(txt80GGACash.Text))
            textWriter.WriteElementString(strVar + "TotalDonationAmtOtherMode80GGA", Val(txt80GGAOthMode.Text))
            textWriter.WriteElementString(strVar + "TotalDonationsUs80GGA", Val(txt80GGADonation.Text))
            textWriter.WriteElementString(strVar + "TotalEligibleDonationAmt80GGA", Val(txt80GGAEligibleDon.Text))

            ' Closes the 80RA block. The writer is left positioned in the caller's parent element,
            ' ready for whatever that element writes next.
            textWriter.WriteEndElement()
        End If

    End Sub
End Class
