' Copies donation details from an already loaded XmlDocument into this form's four donee grids,
' their per-category total boxes, the overall total boxes and a fifth grid, spr80RA. Elements are
' found by XPath queries built from a caller-supplied prefix and namespace manager. The same
' prefix is stripped from each element name before the name is matched, so the prefix must match
' the document's element names exactly. Grid rows are chosen by element position, so the order of
' elements in the XML decides which row each value lands in. When the last grid has been filled,
' its change handler is run once.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits Form

    ''' <summary>
    ''' strVar is put in front of names in the XPath query and removed from node names by Replace.
    ''' For example, with strVar "p:" and RootNodeName "Schedule80G", the query is //p:Schedule80G,
    ''' and an element named p:Don100Percent matches the case Don100Percent. Replace removes the
    ''' prefix wherever it occurs in a name, not only at the start.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, any run-time error, such as a failed cast or a member access on Nothing,
        ' skips only the failing statement and carries on with the next one. A bad element
        ' therefore leaves its cell or box unchanged instead of stopping the import, and no error
        ' from this method reaches the caller.
        On Error Resume Next
        ' The leading "//" searches the whole document and returns the first matching element at
        ' any depth. If nothing matches, Node is Nothing and the whole first part is skipped.
        Dim Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Used only by the second part, where it holds each child of the node being scanned.
        Dim mynodes As XmlNode
        If Node IsNot Nothing Then
        ' Each direct child of the root is either a category block, which fills one grid plus four
        ' boxes, or an overall total, which fills one box.
        If Node.HasChildNodes Then
            For intRwCntr As Integer = 0 To Node.ChildNodes.Count - 1
                Dim ChildNode As XmlNode = Node.ChildNodes(intRwCntr)
                If ChildNode IsNot Nothing Then
                    ' Children whose stripped name matches no case are ignored. A repeated block
                    ' or total overwrites what an earlier one wrote.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If ChildNode.HasChildNodes Then
                                ' The grid is resized to the block's child count, totals included,
                                ' but only when that count is above three. Example: two
                                ' DoneeWithPan elements plus four totals give six children, so
                                ' RowCount becomes 6, donees fill rows 0 and 1, and rows 2 to 5
                                ' keep whatever they held. Two donees with no totals give a count
                                ' of 2, so RowCount is left as it was.
                                If ChildNode.ChildNodes.Count > 3 Then spr80GA_Sheet1.RowCount = ChildNode.ChildNodes.Count

                                For I = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(I).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(I).HasChildNodes Then
                                                ' Each child of a DoneeWithPan is one field and is
                                                ' written to the column tied to its name. Unknown
                                                ' names are skipped, and a repeated field overwrites
                                                ' the earlier value in the same cell.
                                                For J = 0 To ChildNode.ChildNodes(I).ChildNodes.Count - 1
                                                    ' Assigning an XmlNode to an XmlElement is an
                                                    ' implicit narrowing conversion. A child that is not
                                                    ' an element cannot convert and raises an error,
                                                    ' which On Error Resume Next passes over.
                                                    Dim ChildNode1 As XmlElement = ChildNode.ChildNodes(I).ChildNodes(J)
                                                    If ChildNode1 IsNot Nothing Then
                                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                ' Column layout shared by all four donee grids: 0
                                                                ' name, 1 address, 2 city, 3 state, 4 pin code, 5
                                                                ' PAN, 6 cash amount, 7 other-mode amount, 8
                                                                ' donation amount, 9 eligible amount. All values are
                                                                ' copied as raw text, without parsing.
                                                                spr80GA_Sheet1.Cells(I, 0).Text = ChildNode1.InnerText

                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(I, 5).Text = ChildNode1.InnerText

                                                            Case "AddressDetail"
                                                                ' The With block makes .ChildNodes refer to the
                                                                ' address element's own children. These supply
                                                                ' columns 1 to 4 of the same row I.
                                                                With CType(ChildNode1, XmlElement)
                                                                    For A = 0 To .ChildNodes.Count - 1
                                                                        Select Case .ChildNodes(A).Name.Replace(strVar, "")
                                                                            Case "AddrDetail"
                                                                                ' IIf evaluates both of its arguments before
                                                                                ' choosing one, so InnerText is always read. Because
                                                                                ' A stays below ChildNodes.Count, the indexed node
                                                                                ' exists and the text branch is the one whose value
                                                                                ' is used.
                                                                                spr80GA_Sheet1.Cells(I, 1).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "CityOrTownOrDistrict"
                                                                                spr80GA_Sheet1.Cells(I, 2).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "StateCode"
                                                                                ' The state value goes through DecodeState before
                                                                                ' display. Since IIf evaluates both arguments,
                                                                                ' DecodeState is called for every StateCode element.
                                                                                spr80GA_Sheet1.Cells(I, 3).Text = IIf(.ChildNodes(A) Is Nothing, "", DecodeState(.ChildNodes(A).InnerText))
                                                                            Case "PinCode"
                                                                                spr80GA_Sheet1.Cells(I, 4).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                        End Select
                                                                    Next
                                                                End With
                                                            ' The cash, other-mode and total amounts each go to
                                                            ' their own column. Nothing here checks that they
                                                            ' agree with one another.
                                                            Case "DonationAmtCash" 'Donation Amount in Cash
                                                                spr80GA_Sheet1.Cells(I, 6).Text = ChildNode1.InnerText

                                                            Case "DonationAmtOtherMode" 'Donation Amount in Other Mode
                                                                spr80GA_Sheet1.Cells(I, 7).Text = ChildNode1.InnerText

                                                            Case "DonationAmt" 'Donation Amount
                                                                spr80GA_Sheet1.Cells(I, 8).Text = ChildNode1.InnerText

                                                            Case "EligibleDonationAmt" 'Eligible Donation Amount
                                                                spr80GA_Sheet1.Cells(I, 9).Text = ChildNode1.InnerText

                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Block-level totals fill the A text boxes as raw XML
                                        ' text. They are not summed from the grid, so the boxes
                                        ' show exactly what the file states.
                                        Case "TotDon100PercentCash"
                                            txtCashDonationA.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon100PercentOtherMode"
                                            txtOthDonationA.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotEligibleDon100Percent"
                                            txtELgAmtDonationA.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon100Percent"
                                            txtAmtDonationA.Text = ChildNode.ChildNodes(I).InnerText
                                    End Select
                                Next
                            End If
                        ' Same row and column rules as the first block, but filling spr80GB and
                        ' the B text boxes.
                        Case "Don50PercentNoApprReqd"
                            If ChildNode.HasChildNodes Then
                                ' Rows that were already in spr80GB beyond the new count are not
                                ' cleared, so earlier contents can remain next to imported ones.
                                If ChildNode.ChildNodes.Count > 3 Then spr80GB_Sheet1.RowCount = ChildNode.ChildNodes.Count

                                ' As in the first block, the child index doubles as the spr80GB
                                ' row number.
                                For I = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(I).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(I).HasChildNodes Then
                                                For J = 0 To ChildNode.ChildNodes(I).ChildNodes.Count - 1
                                                    Dim ChildNode1 As XmlElement = ChildNode.ChildNodes(I).ChildNodes(J)
                                                    If ChildNode1 IsNot Nothing Then
                                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(I, 0).Text = ChildNode1.InnerText

                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(I, 5).Text = ChildNode1.InnerText

                                                            Case "AddressDetail"
                                                                ' Address parts fill columns 1 to 4 of spr80GB in
                                                                ' the same row as the donee's name and PAN.
                                                                With CType(ChildNode1, XmlElement)
                                                                    For A = 0 To .ChildNodes.Count - 1
                                                                        Select Case .ChildNodes(A).Name.Replace(strVar, "")
                                                                            Case "AddrDetail"
                                                                                spr80GB_Sheet1.Cells(I, 1).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "CityOrTownOrDistrict"
                                                                                spr80GB_Sheet1.Cells(I, 2).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "StateCode"
                                                                                ' DecodeState turns the state code into the text
                                                                                ' shown in column 3 of spr80GB.
                                                                                spr80GB_Sheet1.Cells(I, 3).Text = IIf(.ChildNodes(A) Is Nothing, "", DecodeState(.ChildNodes(A).InnerText))
                                                                            Case "PinCode"
                                                                                spr80GB_Sheet1.Cells(I, 4).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                        End Select
                                                                    Next
                                                                End With
                                                            Case "DonationAmtCash" 'Donation Amount in Cash
                                                                spr80GB_Sheet1.Cells(I, 6).Text = ChildNode1.InnerText

                                                            Case "DonationAmtOtherMode" 'Donation Amount in Other Mode
                                                                spr80GB_Sheet1.Cells(I, 7).Text = ChildNode1.InnerText

                                                            Case "DonationAmt" 'Donation Amount
                                                                spr80GB_Sheet1.Cells(I, 8).Text = ChildNode1.InnerText

                                                            Case "EligibleDonationAmt" 'Eligible Donation Amount
                                                                spr80GB_Sheet1.Cells(I, 9).Text = ChildNode1.InnerText

                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        ' Totals for this block go to the B boxes; each total
                                        ' element's name decides its box.
                                        Case "TotDon50PercentNoApprReqdCash"
                                            txtCashDonationB.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon50PercentNoApprReqdOtherMode"
                                            txtOthDonationB.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotEligibleDon50Percent"
                                            txtELgAmtDonationB.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtAmtDonationB.Text = ChildNode.ChildNodes(I).InnerText
                                    End Select
                                Next
                            End If
                        ' Third block: same structure again, written into spr80GC and the C text
                        ' boxes.
                        Case "Don100PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                ' The more-than-three rule applies to spr80GC as well, counting
                                ' totals as children.
                                If ChildNode.ChildNodes.Count > 3 Then spr80GC_Sheet1.RowCount = ChildNode.ChildNodes.Count

                                ' The child index doubles as the spr80GC row, so element order
                                ' controls row placement here too.
                                For I = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(I).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(I).HasChildNodes Then
                                                For J = 0 To ChildNode.ChildNodes(I).ChildNodes.Count - 1
                                                    ' Non-element children raise a conversion error here
                                                    ' that is skipped, as in the other blocks.
                                                    Dim ChildNode1 As XmlElement = ChildNode.ChildNodes(I).ChildNodes(J)
                                                    If ChildNode1 IsNot Nothing Then
                                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(I, 0).Text = ChildNode1.InnerText

                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(I, 5).Text = ChildNode1.InnerText

                                                            Case "AddressDetail"
                                                                ' Address sub-elements fill columns 1 to 4 of
                                                                ' spr80GC.
                                                                With CType(ChildNode1, XmlElement)
                                                                    For A = 0 To .ChildNodes.Count - 1
                                                                        Select Case .ChildNodes(A).Name.Replace(strVar, "")
                                                                            Case "AddrDetail"
                                                                                spr80GC_Sheet1.Cells(I, 1).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "CityOrTownOrDistrict"
                                                                                spr80GC_Sheet1.Cells(I, 2).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "StateCode"
                                                                                spr80GC_Sheet1.Cells(I, 3).Text = IIf(.ChildNodes(A) Is Nothing, "", DecodeState(.ChildNodes(A).InnerText))
                                                                            Case "PinCode"
                                                                                spr80GC_Sheet1.Cells(I, 4).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                        End Select
                                                                    Next
                                                                End With
                                                            Case "DonationAmtCash" 'Donation Amount in Cash
                                                                spr80GC_Sheet1.Cells(I, 6).Text = ChildNode1.InnerText

                                                            Case "DonationAmtOtherMode" 'Donation Amount in Other Mode
                                                                spr80GC_Sheet1.Cells(I, 7).Text = ChildNode1.InnerText

                                                            Case "DonationAmt" 'Donation Amount
                                                                spr80GC_Sheet1.Cells(I, 8).Text = ChildNode1.InnerText

                                                            Case "EligibleDonationAmt" 'Eligible Donation Amount
                                                                spr80GC_Sheet1.Cells(I, 9).Text = ChildNode1.InnerText

                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' C totals are copied as text; the grid rows above are not
                                        ' summed to check them.
                                        Case "TotDon100PercentApprReqdCash"
                                            txtCashDonationC.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon100PercentApprReqdOtherMode"
                                            txtOthDonationC.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtELgAmtDonationC.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtAmtDonationC.Text = ChildNode.ChildNodes(I).InnerText
                                    End Select
                                Next
                            End If
                        ' Fourth block: same structure again, written into spr80GD and the D text
                        ' boxes.
                        Case "Don50PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                ' spr80GD is resized only when this block has more than three
                                ' children.
                                If ChildNode.ChildNodes.Count > 3 Then spr80GD_Sheet1.RowCount = ChildNode.ChildNodes.Count

                                ' The child index doubles as the spr80GD row number.
                                For I = 0 To ChildNode.ChildNodes.Count - 1
                                    Select Case ChildNode.ChildNodes(I).Name.Replace(strVar, "")

                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(I).HasChildNodes Then
                                                For J = 0 To ChildNode.ChildNodes(I).ChildNodes.Count - 1
                                                    Dim ChildNode1 As XmlElement = ChildNode.ChildNodes(I).ChildNodes(J)
                                                    If ChildNode1 IsNot Nothing Then
                                                        Select Case ChildNode1.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(I, 0).Text = ChildNode1.InnerText

                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(I, 5).Text = ChildNode1.InnerText

                                                            Case "AddressDetail"
                                                                ' Address sub-elements fill columns 1 to 4 of
                                                                ' spr80GD.
                                                                With CType(ChildNode1, XmlElement)
                                                                    For A = 0 To .ChildNodes.Count - 1
                                                                        Select Case .ChildNodes(A).Name.Replace(strVar, "")
                                                                            Case "AddrDetail"
                                                                                spr80GD_Sheet1.Cells(I, 1).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "CityOrTownOrDistrict"
                                                                                spr80GD_Sheet1.Cells(I, 2).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                            Case "StateCode"
                                                                                spr80GD_Sheet1.Cells(I, 3).Text = IIf(.ChildNodes(A) Is Nothing, "", DecodeState(.ChildNodes(A).InnerText))
                                                                            Case "PinCode"
                                                                                spr80GD_Sheet1.Cells(I, 4).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                                        End Select
                                                                    Next
                                                                End With
                                                            Case "DonationAmtCash" 'Donation Amount in Cash
                                                                spr80GD_Sheet1.Cells(I, 6).Text = ChildNode1.InnerText

                                                            Case "DonationAmtOtherMode" 'Donation Amount in Other Mode
                                                                spr80GD_Sheet1.Cells(I, 7).Text = ChildNode1.InnerText

                                                            Case "DonationAmt" 'Donation Amount
                                                                spr80GD_Sheet1.Cells(I, 8).Text = ChildNode1.InnerText

                                                            Case "EligibleDonationAmt" 'Eligible Donation Amount
                                                                spr80GD_Sheet1.Cells(I, 9).Text = ChildNode1.InnerText

                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Visual Basic identifiers are not case sensitive, so
                                        ' txtCashDonationd refers to the control declared under
                                        ' that name in any casing.
                                        Case "TotDon50PercentApprReqdCash"
                                            txtCashDonationd.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon50PercentApprReqdOtherMode"
                                            txtOthDonationD.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtELgAmtDonationD.Text = ChildNode.ChildNodes(I).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtAmtDonationD.Text = ChildNode.ChildNodes(I).InnerText
                                    End Select
                                Next
                            End If
                        ' Overall totals are direct children of the root, so the text comes from
                        ' ChildNode itself rather than a grandchild. Each total fills one box, and
                        ' a repeated total overwrites an earlier one.
                        Case "TotalDonationsUs80GCash"
                            txtTotalCashDonat80G.Text = ChildNode.InnerText
                        Case "TotalDonationsUs80GOtherMode"
                            txtTotalOthDonat80G.Text = ChildNode.InnerText
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = ChildNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
        End If
        ' This part runs whether or not the first part found its root. Node is reused to check
        ' that Schedule80RA has children, while the rows themselves are read from the children of
        ' Schedule80GGA.
        Node = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80RA", nsmgr)
        If Node.HasChildNodes Then
            ' RAsearial is the next spr80RA row to fill. It is shared by every detail element, so
            ' records from separate elements land in consecutive rows.
            Dim RAsearial As Int16 = 0
            ' The loop's upper bound is computed once, when the loop starts. The next statement
            ' queries the same node again on every pass to fetch the child at Cntr.
            For Cntr As Int16 = 0 To XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes.Count - 1
                mynodes = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes(Cntr)
                ' Only DonationDtlsSciRsrchRuralDev children are read; other children of that node
                ' are skipped.
                Select Case mynodes.Name.Replace(strVar, "")

                    Case "DonationDtlsSciRsrchRuralDev"
                        If mynodes.HasChildNodes Then
                            ' Each child of a detail element is one field of one record, so one
                            ' detail element fills one spr80RA row.
                            For intRwCntr As Int16 = 0 To mynodes.ChildNodes.Count - 1
                                ' This keeps at least one row past RAsearial. Example: with
                                ' RowCount 3 and RAsearial 2, the test 2 >= 2 holds and RowCount
                                ' becomes 4; later checks for the same record see 2 >= 3 and add
                                ' nothing. The grid never shrinks, and rows it already had are not
                                ' cleared.
                                If RAsearial >= spr80RA_Sheet1.RowCount - 1 Then spr80RA_Sheet1.RowCount += 1

                                ' spr80RA uses the same ten-column layout as the donee grids, with
                                ' NameOfDonee in column 0.
                                Select Case mynodes.ChildNodes(intRwCntr).Name.Replace(strVar, "")
                                    Case "NameOfDonee"
                                        spr80RA_Sheet1.Cells(RAsearial, 0).Text = mynodes.ChildNodes(intRwCntr).InnerText

                                    Case "AddressDetail"
                                        ' Address sub-elements fill columns 1 to 4 of the current
                                        ' RAsearial row; the state code goes through DecodeState.
                                        With CType(mynodes.ChildNodes(intRwCntr), XmlElement)
                                            For A = 0 To .ChildNodes.Count - 1
                                                Select Case .ChildNodes(A).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        spr80RA_Sheet1.Cells(RAsearial, 1).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                    Case "CityOrTownOrDistrict"
                                                        spr80RA_Sheet1.Cells(RAsearial, 2).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                    Case "StateCode"
                                                        spr80RA_Sheet1.Cells(RAsearial, 3).Text = IIf(.ChildNodes(A) Is Nothing, "", DecodeState(.ChildNodes(A).InnerText))
                                                    Case "PinCode"
                                                        spr80RA_Sheet1.Cells(RAsearial, 4).Text = IIf(.ChildNodes(A) Is Nothing, 0, .ChildNodes(A).InnerText)
                                                End Select
                                            Next
                                        End With

                                    ' PAN and the amounts go to columns 5 to 9 of the same row, as
                                    ' raw text.
                                    Case "DoneePAN"
                                        spr80RA_Sheet1.Cells(RAsearial, 5).Text = mynodes.ChildNodes(intRwCntr).InnerText
                                    Case "DonationAmtCash"
                                        spr80RA_Sheet1.Cells(RAsearial, 6).Text = mynodes.ChildNodes(intRwCntr).InnerText
                                    Case "DonationAmtOtherMode"
                                        spr80RA_Sheet1.Cells(RAsearial, 7).Text = mynodes.ChildNodes(intRwCntr).InnerText
                                    Case "DonationAmt"
                                        spr80RA_Sheet1.Cells(RAsearial, 8).Text = mynodes.ChildNodes(intRwCntr).InnerText
                                    Case "EligibleDonationAmt"
                                        spr80RA_Sheet1.Cells(RAsearial, 9).Text = mynodes.ChildNodes(intRwCntr).InnerText
                                        ' The row advances only after EligibleDonationAmt, so that
                                        ' element ends a record. Example: two records, each ending
                                        ' with EligibleDonationAmt, fill rows 0 and 1 and leave
                                        ' RAsearial at 2. A record without that element shares its
                                        ' row with the next record, and fields that follow it
                                        ' within the same record go to the next row.
                                        RAsearial += 1

                                End Select
                            Next
                        End If

                End Select
            Next
            ' The change handler is called directly, once, after every row is filled, so it runs
            ' on the finished grid. It receives Nothing for both sender and event arguments.
            spr80RA_Change(Nothing, Nothing)
        End If

    End Sub
End Class
