' Loads donation and profit-linked deduction schedules from an imported XML return into this
' form's grids and text boxes. Each routine finds its schedule's root node by XPath, walks the
' child elements in document order, and matches each name after removing the namespace prefix
' passed in strVar. Values are copied as text, without recalculation, into fixed cells or rows.
' Every routine runs under On Error Resume Next, so a malformed or missing node does not stop the
' rest of the import. The 80G routine also fires the four grid change handlers once all of its
' data is in place.
#Region "Imports"
Imports System.Xml
#End Region

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Schedules Import"

    ''' <summary>
    ''' Fills the four donation grids (80GA to 80GD) and the overall total boxes from the 80G
    ''' schedule. XmlDoc and nsmgr must be the loaded document and a namespace manager that resolves
    ''' the prefix in strVar. If the root is absent, the routine returns without touching the form
    ''' or running the change handlers. Within each category, the row is the child's position j, not
    ''' a count of donees. A donee at position 2 therefore always lands in row 2, even when earlier
    ''' positions hold other elements.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as a bad cast or a missing child, moves on to the next
        ' statement. One bad element costs only the cells it would have filled, and the import of
        ' the remaining elements continues.
        On Error Resume Next

        ' strVar is the namespace prefix and RootNodeName the local name, so "//p:Schedule" style
        ' paths match the root anywhere in the document. The prefix must be registered in nsmgr
        ' for the query to resolve.
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar + RootNodeName, nsmgr)
        If N Is Nothing Then Return

        If N.HasChildNodes Then
            Dim C As XmlNode
            For i As Integer = 0 To N.ChildNodes.Count - 1
                C = N.ChildNodes(i)
                If Not C Is Nothing Then
                    ' Replace strips every occurrence of the prefix, so a name such as
                    ' "p:Don100Percent" becomes "Don100Percent" and can be matched against the
                    ' bare names below. With an empty prefix, the name is used unchanged.
                    Select Case C.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If C.HasChildNodes Then
                                For j As Integer = 0 To C.ChildNodes.Count - 1
                                    ' The grid is kept one row ahead of the index being written.
                                    ' Example: with RowCount 3 and j = 2, the test 2 < 2 fails, so
                                    ' RowCount becomes 4 before row 2 is filled. The check runs
                                    ' before the Select, so total elements at position j also add
                                    ' a row.
                                    If Not j < spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                    ' A category's children are either donee entries or its two
                                    ' total elements. The totals go to text boxes, and each donee
                                    ' fills row j of this grid.
                                    Select Case C.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If C.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To C.ChildNodes(j).ChildNodes.Count - 1
                                                    ' Each child of a donee entry is taken as an
                                                    ' XmlElement. A child that cannot convert raises an
                                                    ' error that On Error Resume Next passes over.
                                                    Dim el As XmlElement = C.ChildNodes(j).ChildNodes(k)
                                                    If Not el Is Nothing Then
                                                        ' Grid columns for a donee: 0 name, 1 address, 2
                                                        ' city, 3 state, 4 PIN, 5 PAN, 6 donation amount, 7
                                                        ' eligible amount. The same layout is used by all
                                                        ' four grids.
                                                        Select Case el.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(j, 0).Text = el.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(j, 5).Text = el.InnerText

                                                            Case "AddressDetail"
                                                                ' The address is a nested group. Its children are
                                                                ' matched by name rather than by position, so their
                                                                ' order in the XML does not matter.
                                                                For l As Integer = 0 To el.ChildNodes.Count - 1
                                                                    Select Case el.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GA_Sheet1.Cells(j, 1).Text = el.ChildNodes(l).InnerText
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GA_Sheet1.Cells(j, 2).Text = el.ChildNodes(l).InnerText
                                                                        Case "StateCode"
                                                                            ' The state arrives as a code and is stored as
                                                                            ' whatever TPITRMod1.DecodeState returns for it, not
                                                                            ' as the raw code.
                                                                            spr80GA_Sheet1.Cells(j, 3).Text = TPITRMod1.DecodeState(el.ChildNodes(l).InnerText)
                                                                        Case "PinCode"
                                                                            spr80GA_Sheet1.Cells(j, 4).Text = el.ChildNodes(l).InnerText
                                                                    End Select
                                                                Next
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 6).Text = el.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 7).Text = el.InnerText
                                                        End Select
                                                    End If

                                                Next
                                            End If
                                        ' The category totals are taken as given in the XML. They
                                        ' are not summed from the rows just imported.
                                        Case "TotEligibleDon100Percent"
                                            txtElgAmtTotal80GA.Text = C.ChildNodes(j).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = C.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' This block has the same structure as the Don100Percent block, but it
                        ' writes to spr80GB and its own total boxes. A change to one category's
                        ' parsing usually needs the same change in all four blocks.
                        Case "Don50PercentNoApprReqd"
                            If C.HasChildNodes Then
                                For j As Integer = 0 To C.ChildNodes.Count - 1
                                    If Not j < spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                    Select Case C.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If C.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To C.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim el As XmlElement = C.ChildNodes(j).ChildNodes(k)
                                                    If Not el Is Nothing Then
                                                        Select Case el.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(j, 0).Text = el.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(j, 5).Text = el.InnerText

                                                            Case "AddressDetail"
                                                                For l As Integer = 0 To el.ChildNodes.Count - 1
                                                                    Select Case el.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GB_Sheet1.Cells(j, 1).Text = el.ChildNodes(l).InnerText
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GB_Sheet1.Cells(j, 2).Text = el.ChildNodes(l).InnerText
                                                                        Case "StateCode"
                                                                            spr80GB_Sheet1.Cells(j, 3).Text = TPITRMod1.DecodeState(el.ChildNodes(l).InnerText)
                                                                        Case "PinCode"
                                                                            spr80GB_Sheet1.Cells(j, 4).Text = el.ChildNodes(l).InnerText
                                                                    End Select
                                                                Next
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 6).Text = el.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 7).Text = el.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50Percent"
                                            txtElgAmtTotal80GB.Text = C.ChildNodes(j).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = C.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The third category fills spr80GC with the same row and column layout.
                        ' Only the grid, the total element names and the text boxes differ.
                        Case "Don100PercentApprReqd"
                            If C.HasChildNodes Then
                                For j As Integer = 0 To C.ChildNodes.Count - 1
                                    If Not j < spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                    Select Case C.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If C.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To C.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim el As XmlElement = C.ChildNodes(j).ChildNodes(k)
                                                    If Not el Is Nothing Then
                                                        Select Case el.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(j, 0).Text = el.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(j, 5).Text = el.InnerText

                                                            Case "AddressDetail"
                                                                For l As Integer = 0 To el.ChildNodes.Count - 1
                                                                    Select Case el.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GC_Sheet1.Cells(j, 1).Text = el.ChildNodes(l).InnerText
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GC_Sheet1.Cells(j, 2).Text = el.ChildNodes(l).InnerText
                                                                        Case "StateCode"
                                                                            spr80GC_Sheet1.Cells(j, 3).Text = TPITRMod1.DecodeState(el.ChildNodes(l).InnerText)
                                                                        Case "PinCode"
                                                                            spr80GC_Sheet1.Cells(j, 4).Text = el.ChildNodes(l).InnerText
                                                                    End Select
                                                                Next
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 6).Text = el.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 7).Text = el.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = C.ChildNodes(j).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = C.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The fourth category fills spr80GD. Its total element names end in
                        ' ApprReqd, matching the third category's naming.
                        Case "Don50PercentApprReqd"
                            If C.HasChildNodes Then
                                For j As Integer = 0 To C.ChildNodes.Count - 1
                                    If Not j < spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                    Select Case C.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If C.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To C.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim el As XmlElement = C.ChildNodes(j).ChildNodes(k)
                                                    If Not el Is Nothing Then
                                                        Select Case el.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(j, 0).Text = el.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(j, 5).Text = el.InnerText

                                                            Case "AddressDetail"
                                                                For l As Integer = 0 To el.ChildNodes.Count - 1
                                                                    Select Case el.ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "AddrDetail"
                                                                            spr80GD_Sheet1.Cells(j, 1).Text = el.ChildNodes(l).InnerText
                                                                        Case "CityOrTownOrDistrict"
                                                                            spr80GD_Sheet1.Cells(j, 2).Text = el.ChildNodes(l).InnerText
                                                                        Case "StateCode"
                                                                            spr80GD_Sheet1.Cells(j, 3).Text = TPITRMod1.DecodeState(el.ChildNodes(l).InnerText)
                                                                        Case "PinCode"
                                                                            spr80GD_Sheet1.Cells(j, 4).Text = el.ChildNodes(l).InnerText
                                                                    End Select
                                                                Next
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 6).Text = el.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 7).Text = el.InnerText
                                                        End Select
                                                    End If

                                                Next
                                            End If
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = C.ChildNodes(j).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = C.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The grand totals sit directly under the root, outside the four
                        ' categories. They are copied verbatim into the summary boxes.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = C.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = C.InnerText
                    End Select
                End If
            Next
        End If
        ' The change handlers run after all four grids are filled, and they run even when the root
        ' had no children. They receive Nothing for both sender and event arguments, so each
        ' handler must work without them. They are called in the order B, A, C, D.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills the fixed-layout 80-IA grid. Rows 0 to 3 hold one value per sub-clause, row 4 holds
    ''' the schedule total, and all values go in column 2. Rows are chosen by element name, so the
    ''' order of the clause elements in the XML does not matter. Cells whose element is absent keep
    ''' their existing text.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim i As Integer = 1
        ' The root is located the same way as in the 80G import, with the prefix in strVar
        ' resolved through nsmgr. If it is not found, the grid is left untouched.
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar + RootNodeName, nsmgr)
        If N Is Nothing Then Return

        If N.HasChildNodes Then
            Dim C As XmlNode
            For k As Integer = 0 To N.ChildNodes.Count - 1
                C = N.ChildNodes(k)
                If Not C Is Nothing Then
                    Select Case C.Name.Replace(strVar, "")
                        ' The section-code element is matched on purpose and then ignored, so it
                        ' never reaches the deduction rows.
                        Case "Sch80SectionCode"
                        Case "DeductUs80_IA_4_ii"
                            ' The amount is read by position: the first child of the clause's
                            ' second child. This depends on that element order. If the second
                            ' child or its first child is missing, the lookup fails, the error is
                            ' passed over, and the cell keeps its previous text.
                            sprSch80IA_Sheet1.Cells(0, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(1, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(2, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(3, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        ' The schedule total is copied from the XML as is. It is not the sum of
                        ' rows 0 to 3.
                        Case "TotSchedule80_IA"
                            sprSch80IA_Sheet1.Cells(4, 2).Text = C.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Fills the fixed-layout 80-IB grid. Twelve deduction elements map by name to rows 0 to 11,
    ''' and the total goes to row 12, all in column 2. The lookup, error handling and positional
    ''' amount read follow the 80-IA import exactly.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim i As Integer = 1
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar + RootNodeName, nsmgr)
        If N Is Nothing Then Return

        If N.HasChildNodes Then
            Dim C As XmlNode
            For k As Integer = 0 To N.ChildNodes.Count - 1
                C = N.ChildNodes(k)
                If Not C Is Nothing Then
                    Select Case C.Name.Replace(strVar, "")
                        ' As in 80-IA, the section code is recognised and skipped so it cannot
                        ' land in a row.
                        Case "Sch80SectionCode"
                        Case "DeductJKLocUs80_IB_4_Und"
                            ' Each clause's amount comes from the first child of its second child.
                            ' If a clause's XML structure changes, this positional read must
                            ' change for every row.
                            sprSch80IB_Sheet1.Cells(0, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        ' The fruit-and-vegetable and food-grain clauses share sub-section 11A but
                        ' have distinct element names. They fill separate rows, 8 and 9.
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Text = C.ChildNodes(1).ChildNodes(0).InnerText
                        ' Row 12 receives the total element's text unchanged. The values imported
                        ' into rows 0 to 11 are not added up to check it.
                        Case "TotalsUs80_IB"
                            sprSch80IB_Sheet1.Cells(12, 2).Text = C.InnerText
                    End Select
                End If
            Next
        End If

    End Sub

#End Region

End Class
