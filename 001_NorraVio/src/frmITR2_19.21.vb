' Loads the donation schedules of an imported XML return into this form's grids and total boxes.
' ImportSchedule80G first finds the element named by RootNodeName and walks its four donation
' categories. Each category fills one sheet with donee rows and four text boxes with category
' totals, and the schedule-wide totals are copied after that. The method then walks the
' Schedule80GGA element, filling spr80GGA_Sheet1 with one row per donation entry and growing that
' grid as it goes, and finally calls the spr80GGA_Change handler once on the loaded grid. Elements
' are matched by name after the strVar text is removed, and values are copied as raw InnerText,
' except state codes, which pass through TPITRMod1.DecodeState.
Imports System.Xml

Partial Public Class frmITR2_19
    Inherits Form

    ''' <summary>
    ''' strVar is put in front of element names in every XPath query and removed from each node's
    ''' Name before the Select Case checks, so the Case labels are written as bare names; nsmgr must
    ''' resolve whatever prefix strVar carries. Neither XmlDoc nor nsmgr is reassigned here, so
    ''' ByRef does not change the caller's variables. The method only writes into controls and does
    ''' not clear cells or rows left from an earlier load.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' The // axis searches the whole document, and SelectSingleNode returns the first match in
        ' document order, so only one schedule element is read even if the document holds several.
        Dim XMLNod As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        Dim ChildNods As XmlNode

        ' When the schedule element is absent, the whole 80G part is skipped and the controls keep
        ' what they held; an element with no children is skipped the same way.
        If (XMLNod Is Nothing) Then
        ElseIf XMLNod.HasChildNodes Then

            ' Each direct child of the schedule element is either one of the four category blocks
            ' or one of the four schedule-wide total elements handled at the end of this Select
            ' Case.
            For i As Integer = 0 To XMLNod.ChildNodes.Count - 1
                ChildNods = XMLNod.ChildNodes.Item(i)
                If (Not ChildNods Is Nothing) Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. A child whose stripped name matches none of the Case labels, such as a
                    ' comment node named #comment, is ignored.
                    Select Case ChildNods.Name.Replace(strVar, "")
                        ' The four category blocks that follow are identical apart from the target
                        ' sheet and text boxes, so a change to the column layout or to an element
                        ' name has to be made in all four.
                        Case "Don100Percent"
                            'Schedule80GA
                            'ThirdNode Items
                            If (ChildNods.HasChildNodes) Then
                                ' RowCount is set to the number of children of the category
                                ' element, and that count includes the total elements as well as
                                ' the donees. For example, two DoneeWithPan entries plus the four
                                ' total elements give six children and so six rows. With three
                                ' children or fewer, the sheet keeps its existing RowCount.
                                If ChildNods.ChildNodes.Count > 3 Then
                                    Me.spr80GA_Sheet1.RowCount = ChildNods.ChildNodes.Count
                                End If
                                'ThirdNod Items
                                For kCnt As Integer = 0 To ChildNods.ChildNodes.Count - 1
                                    ' kCnt is the child's position among all children of the
                                    ' category, and it is used directly as the sheet row. Donee
                                    ' rows therefore start at row 0 and stay consecutive only
                                    ' while the DoneeWithPan elements come before the total
                                    ' elements.
                                    Select Case ChildNods.ChildNodes(kCnt).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            ' A DoneeWithPan entry with no children leaves its row
                                            ' untouched, but that row is still counted in
                                            ' RowCount.
                                            If (ChildNods.ChildNodes(kCnt).HasChildNodes) Then
                                                Dim PanDetail As XmlElement
                                                Dim CompNod As XmlNode
                                                ' Each child of a DoneeWithPan entry fills one
                                                ' column of row kCnt: 0 name, 1 address, 2 city, 3
                                                ' state, 4 PIN, 5 PAN, 6 cash amount, 7 other-mode
                                                ' amount, 8 donation amount, 9 eligible amount.
                                                For ikCnt As Integer = 0 To ChildNods.ChildNodes(kCnt).ChildNodes.Count - 1
                                                    ' The assignment converts the XmlNode to XmlElement
                                                    ' at run time, so every child of DoneeWithPan is
                                                    ' expected to be an element.
                                                    PanDetail = ChildNods.ChildNodes(kCnt).ChildNodes(ikCnt)
                                                    If (Not PanDetail Is Nothing) Then
                                                        ' Column order in the sheet differs from element
                                                        ' order in the XML. PAN, for instance, is the second
                                                        ' element but lands in column 5 after the four
                                                        ' address columns.
                                                        Select Case PanDetail.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 0).Text = PanDetail.InnerText
                                                            Case "DoneePAN"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 5).Text = PanDetail.InnerText
                                                            ' AddressDetail is a nested element. Its own
                                                            ' children are matched by name and spread over
                                                            ' columns 1 to 4 of the same row.
                                                            Case "AddressDetail"
                                                                CompNod = PanDetail
                                                                For ilCnt As Integer = 0 To CompNod.ChildNodes.Count - 1
                                                                    Select Case CompNod.ChildNodes(ilCnt).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            ' IIf evaluates both of its value arguments before
                                                                            ' choosing. The loop index stays inside
                                                                            ' ChildNodes.Count, so the cell receives the child's
                                                                            ' InnerText rather than the 0 fallback.
                                                                            Me.spr80GA_Sheet1.Cells(kCnt, 1).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            Me.spr80GA_Sheet1.Cells(kCnt, 2).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "StateCode"
                                                                            ' The stored state code is not shown as is but goes
                                                                            ' through TPITRMod1.DecodeState. Because IIf
                                                                            ' evaluates both branches, that call runs before the
                                                                            ' Nothing test is applied.
                                                                            Me.spr80GA_Sheet1.Cells(kCnt, 3).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, "", TPITRMod1.DecodeState(CompNod.ChildNodes(ilCnt).InnerText))
                                                                        Case "PinCode"
                                                                            Me.spr80GA_Sheet1.Cells(kCnt, 4).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                    End Select
                                                                Next
                                                            ' Amounts are written as raw text with no numeric
                                                            ' parsing, so the cell shows exactly what the XML
                                                            ' holds, including an empty string.
                                                            Case "DonationAmtCash"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 6).Text = PanDetail.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 7).Text = PanDetail.InnerText
                                                            ' DonationAmt and EligibleDonationAmt are taken from
                                                            ' the file as given; nothing here recomputes the
                                                            ' eligible share from the total.
                                                            Case "DonationAmt"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 8).Text = PanDetail.InnerText
                                                            Case "EligibleDonationAmt"
                                                                Me.spr80GA_Sheet1.Cells(kCnt, 9).Text = PanDetail.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' The category totals are copied into their text boxes as
                                        ' text and are not checked against the sum of the donee
                                        ' rows.
                                        Case "TotDon100PercentCash"
                                            Me.txtCashDonationA.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon100PercentOtherMode"
                                            Me.txtOthDonationA.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotEligibleDon100Percent"
                                            Me.txtELgAmtDonationA.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon100Percent"
                                            Me.txtAmtDonationA.Text = ChildNods.ChildNodes(kCnt).InnerText
                                    End Select
                                Next
                            End If

                        ' Same walk as the Don100Percent block, writing donees to spr80GB_Sheet1
                        ' and totals to the B text boxes, with the same six-children-six-rows
                        ' sizing rule.
                        Case "Don50PercentNoApprReqd"
                            'ThirdNode Items
                            If (ChildNods.HasChildNodes) Then
                                If ChildNods.ChildNodes.Count > 3 Then
                                    Me.spr80GB_Sheet1.RowCount = ChildNods.ChildNodes.Count
                                End If
                                'ThirdNod Items
                                For kCnt As Integer = 0 To ChildNods.ChildNodes.Count - 1
                                    Select Case ChildNods.ChildNodes(kCnt).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (ChildNods.ChildNodes(kCnt).HasChildNodes) Then
                                                Dim PanDetail As XmlElement
                                                Dim CompNod As XmlNode
                                                For ikCnt As Integer = 0 To ChildNods.ChildNodes(kCnt).ChildNodes.Count - 1
                                                    PanDetail = ChildNods.ChildNodes(kCnt).ChildNodes(ikCnt)
                                                    If (Not PanDetail Is Nothing) Then
                                                        Select Case PanDetail.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 0).Text = PanDetail.InnerText
                                                            Case "DoneePAN"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 5).Text = PanDetail.InnerText
                                                            Case "AddressDetail"
                                                                CompNod = PanDetail
                                                                For ilCnt As Integer = 0 To CompNod.ChildNodes.Count - 1
                                                                    Select Case CompNod.ChildNodes(ilCnt).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            Me.spr80GB_Sheet1.Cells(kCnt, 1).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            Me.spr80GB_Sheet1.Cells(kCnt, 2).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "StateCode"
                                                                            Me.spr80GB_Sheet1.Cells(kCnt, 3).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, "", TPITRMod1.DecodeState(CompNod.ChildNodes(ilCnt).InnerText))
                                                                        Case "PinCode"
                                                                            Me.spr80GB_Sheet1.Cells(kCnt, 4).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "DonationAmtCash"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 6).Text = PanDetail.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 7).Text = PanDetail.InnerText
                                                            Case "DonationAmt"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 8).Text = PanDetail.InnerText
                                                            Case "EligibleDonationAmt"
                                                                Me.spr80GB_Sheet1.Cells(kCnt, 9).Text = PanDetail.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' The total element names here carry the NoApprReqd
                                        ' wording, so they differ from the names used by the other
                                        ' three categories.
                                        Case "TotDon50PercentNoApprReqdCash"
                                            Me.txtCashDonationB.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon50PercentNoApprReqdOtherMode"
                                            Me.txtOthDonationB.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotEligibleDon50Percent"
                                            Me.txtELgAmtDonationB.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            Me.txtAmtDonationB.Text = ChildNods.ChildNodes(kCnt).InnerText
                                    End Select
                                Next
                            End If
                        ' Same walk again, writing donees to spr80GC_Sheet1 and totals to the C
                        ' text boxes.
                        Case "Don100PercentApprReqd"
                            'ThirdNode Items
                            If (ChildNods.HasChildNodes) Then
                                If ChildNods.ChildNodes.Count > 3 Then
                                    Me.spr80GC_Sheet1.RowCount = ChildNods.ChildNodes.Count
                                End If
                                'ThirdNod Items
                                For kCnt As Integer = 0 To ChildNods.ChildNodes.Count - 1
                                    Select Case ChildNods.ChildNodes(kCnt).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (ChildNods.ChildNodes(kCnt).HasChildNodes) Then
                                                Dim PanDetail As XmlElement
                                                Dim CompNod As XmlNode
                                                For ikCnt As Integer = 0 To ChildNods.ChildNodes(kCnt).ChildNodes.Count - 1
                                                    PanDetail = ChildNods.ChildNodes(kCnt).ChildNodes(ikCnt)
                                                    If (Not PanDetail Is Nothing) Then
                                                        Select Case PanDetail.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 0).Text = PanDetail.InnerText
                                                            Case "DoneePAN"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 5).Text = PanDetail.InnerText
                                                            Case "AddressDetail"
                                                                CompNod = PanDetail
                                                                For ilCnt As Integer = 0 To CompNod.ChildNodes.Count - 1
                                                                    Select Case CompNod.ChildNodes(ilCnt).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            Me.spr80GC_Sheet1.Cells(kCnt, 1).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            Me.spr80GC_Sheet1.Cells(kCnt, 2).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "StateCode"
                                                                            Me.spr80GC_Sheet1.Cells(kCnt, 3).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, "", TPITRMod1.DecodeState(CompNod.ChildNodes(ilCnt).InnerText))
                                                                        Case "PinCode"
                                                                            Me.spr80GC_Sheet1.Cells(kCnt, 4).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "DonationAmtCash"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 6).Text = PanDetail.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 7).Text = PanDetail.InnerText
                                                            Case "DonationAmt"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 8).Text = PanDetail.InnerText
                                                            Case "EligibleDonationAmt"
                                                                Me.spr80GC_Sheet1.Cells(kCnt, 9).Text = PanDetail.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Each total element is matched by its full stripped name,
                                        ' so a total whose name differs even slightly from these
                                        ' labels is skipped without notice.
                                        Case "TotDon100PercentApprReqdCash"
                                            Me.txtCashDonationC.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon100PercentApprReqdOtherMode"
                                            Me.txtOthDonationC.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotEligibleDon100PercentApprReqd"
                                            Me.txtELgAmtDonationC.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            Me.txtAmtDonationC.Text = ChildNods.ChildNodes(kCnt).InnerText
                                    End Select
                                Next
                            End If
                        ' Last category, writing donees to spr80GD_Sheet1 and totals to the D text
                        ' boxes under the same row and column rules.
                        Case "Don50PercentApprReqd"
                            'ThirdNode Items
                            If (ChildNods.HasChildNodes) Then
                                If ChildNods.ChildNodes.Count > 3 Then
                                    Me.spr80GD_Sheet1.RowCount = ChildNods.ChildNodes.Count
                                End If
                                'ThirdNod Items
                                For kCnt As Integer = 0 To ChildNods.ChildNodes.Count - 1
                                    Select Case ChildNods.ChildNodes(kCnt).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (ChildNods.ChildNodes(kCnt).HasChildNodes) Then
                                                Dim PanDetail As XmlElement
                                                Dim CompNod As XmlNode
                                                For ikCnt As Integer = 0 To ChildNods.ChildNodes(kCnt).ChildNodes.Count - 1
                                                    PanDetail = ChildNods.ChildNodes(kCnt).ChildNodes(ikCnt)
                                                    If (Not PanDetail Is Nothing) Then
                                                        Select Case PanDetail.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 0).Text = PanDetail.InnerText
                                                            Case "DoneePAN"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 5).Text = PanDetail.InnerText
                                                            Case "AddressDetail"
                                                                CompNod = PanDetail
                                                                For ilCnt As Integer = 0 To CompNod.ChildNodes.Count - 1
                                                                    Select Case CompNod.ChildNodes(ilCnt).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            Me.spr80GD_Sheet1.Cells(kCnt, 1).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "CityOrTownOrDistrict"
                                                                            Me.spr80GD_Sheet1.Cells(kCnt, 2).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                        Case "StateCode"
                                                                            Me.spr80GD_Sheet1.Cells(kCnt, 3).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, "", TPITRMod1.DecodeState(CompNod.ChildNodes(ilCnt).InnerText))
                                                                        Case "PinCode"
                                                                            Me.spr80GD_Sheet1.Cells(kCnt, 4).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                                    End Select
                                                                Next
                                                            Case "DonationAmtCash"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 6).Text = PanDetail.InnerText
                                                            Case "DonationAmtOtherMode"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 7).Text = PanDetail.InnerText
                                                            Case "DonationAmt"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 8).Text = PanDetail.InnerText
                                                            Case "EligibleDonationAmt"
                                                                Me.spr80GD_Sheet1.Cells(kCnt, 9).Text = PanDetail.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotDon50PercentApprReqdCash"
                                            Me.txtCashDonationd.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon50PercentApprReqdOtherMode"
                                            Me.txtOthDonationD.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotEligibleDon50PercentApprReqd"
                                            Me.txtELgAmtDonationD.Text = ChildNods.ChildNodes(kCnt).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            Me.txtAmtDonationD.Text = ChildNods.ChildNodes(kCnt).InnerText
                                    End Select
                                Next
                            End If
                        ' The schedule-wide totals are direct children of the root element and are
                        ' read outside the category loops, copied as text with no recomputation
                        ' from the category boxes.
                        Case "TotalDonationsUs80GCash"
                            Me.txtTotalCashDonat80G.Text = ChildNods.InnerText
                        Case "TotalDonationsUs80GOtherMode"
                            Me.txtTotalOthDonat80G.Text = ChildNods.InnerText
                        Case "TotalEligibleDonationsUs80G"
                            Me.txtTotalElgDonation.Text = ChildNods.InnerText
                        Case "TotalDonationsUs80G"
                            Me.txtTotalDonations.Text = ChildNods.InnerText
                    End Select
                End If
            Next
        End If
        'Schedule80GGA
        If XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).HasChildNodes Then
            ' This part runs whether or not the 80G root was found, and it calls HasChildNodes
            ' directly on the lookup result, so the document must contain a Schedule80GGA element
            ' for the method to finish without an exception. IGGCnt is the next sheet row to write
            ' and carries across all DonationDtlsSciRsrchRuralDev entries, so each entry gets its
            ' own row starting at row 0.
            Dim IGGCnt As Int16 = 0
            ' The upper bound is evaluated once. Each pass queries the document again for the same
            ' element and gets back the same first match. The counters are Int16, which caps them
            ' at 32767.
            For jCnt As Int16 = 0 To XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes.Count - 1
                ChildNods = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes.Item(jCnt)
                ' Only DonationDtlsSciRsrchRuralDev children are read. Any other child of
                ' Schedule80GGA, such as a totals element, matches no Case and is passed over.
                Select Case ChildNods.Name.Replace(strVar, "")
                    Case "DonationDtlsSciRsrchRuralDev"
                        If ChildNods.HasChildNodes Then
                            ' Each child of one donation entry supplies one field of the current
                            ' row IGGCnt.
                            For gqCnt As Int16 = 0 To ChildNods.ChildNodes.Count - 1
                                ' The sheet grows before each field is written, so one spare row
                                ' always stays below the row being filled. With RowCount 1 and
                                ' IGGCnt 0, the test 0 >= 0 raises RowCount to 2, and the entry's
                                ' remaining fields see 0 >= 1 as false. Once IGGCnt becomes 1, the
                                ' next entry's first field sees 1 >= 1 and raises RowCount to 3.
                                If IGGCnt >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1
                                Select Case ChildNods.ChildNodes(gqCnt).Name.Replace(strVar, "")
                                    Case "RelevantClauseUndrDedClaimed"
                                        ' Columns here differ from the 80G sheets: 0 clause, 1
                                        ' donee name, 2 to 5 address parts, 6 PAN, 7 cash, 8 other
                                        ' mode, 9 amount, 10 eligible amount. The clause cell is
                                        ' set through Value, while every other cell is set through
                                        ' Text.
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 0).Value = ChildNods.ChildNodes(gqCnt).InnerText
                                    Case "NameOfDonee"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 1).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                    Case "AddressDetail"
                                        ' The conversion to XmlElement expects the AddressDetail
                                        ' child to be an element. Its sub-elements fill columns 2
                                        ' to 5 of the current row.
                                        Dim CompNod As XmlElement = ChildNods.ChildNodes(gqCnt)
                                        For ilCnt As Integer = 0 To CompNod.ChildNodes.Count - 1
                                            Select Case CompNod.ChildNodes(ilCnt).Name.Replace(strVar, "")
                                                Case "AddrDetail"
                                                    Me.spr80GGA_Sheet1.Cells(IGGCnt, 2).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                Case "CityOrTownOrDistrict"
                                                    Me.spr80GGA_Sheet1.Cells(IGGCnt, 3).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                                Case "StateCode"
                                                    ' As in the 80G sheets, the state code passes
                                                    ' through TPITRMod1.DecodeState before it is shown,
                                                    ' and IIf runs that call unconditionally.
                                                    Me.spr80GGA_Sheet1.Cells(IGGCnt, 4).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, "", TPITRMod1.DecodeState(CompNod.ChildNodes(ilCnt).InnerText))
                                                Case "PinCode"
                                                    Me.spr80GGA_Sheet1.Cells(IGGCnt, 5).Text = IIf(CompNod.ChildNodes(ilCnt) Is Nothing, 0, CompNod.ChildNodes(ilCnt).InnerText)
                                            End Select
                                        Next
                                    Case "DoneePAN"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 6).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                    Case "DonationAmtCash"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 7).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                    Case "DonationAmtOtherMode"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 8).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                    Case "DonationAmt"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 9).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                    ' EligibleDonationAmt is the only element that moves IGGCnt to
                                    ' the next row, so it must be the last child of each entry.
                                    ' Fields that follow it go into the next entry's row, and an
                                    ' entry without it shares its row with the entry after it.
                                    Case "EligibleDonationAmt"
                                        Me.spr80GGA_Sheet1.Cells(IGGCnt, 10).Text = ChildNods.ChildNodes(gqCnt).InnerText
                                        IGGCnt += 1
                                End Select
                            Next
                        End If
                End Select
            Next
            ' The change handler is called directly, with Nothing for both the sender and the
            ' event arguments, so it must accept Nothing for both. It runs once, after every row
            ' is loaded, and only when Schedule80GGA has children.
            Me.spr80GGA_Change(Nothing, Nothing)
        End If

    End Sub

End Class
