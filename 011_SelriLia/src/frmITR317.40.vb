' Copies values from an XML document into this form's grids and text boxes for three deduction
' schedules. Each routine finds one root element by its prefixed name through XPath, walks that
' element's direct children, and dispatches on each child's name with the prefix removed. Matched
' values are written as raw InnerText into fixed grid cells or text boxes. The 80G import grows
' four donee grids row by row and then calls their change handlers by hand. The 80-IA and 80-IB
' imports fill fixed rows of one column. All three share the same prefix, namespace manager and
' error-suppression pattern.
Imports System.Data.SqlClient
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports SelriLia.TPITR2015
Imports SelriLia.TPITRMod1
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each of the four donation categories under the root goes to its own grid: Don100Percent to
    ''' spr80GA, Don50PercentNoApprReqd to spr80GB, Don100PercentApprReqd to spr80GC and
    ''' Don50PercentApprReqd to spr80GD. All four grids use the same eight-column layout, and each
    ''' category's two total elements go to a matching pair of text boxes. Grid rows are not cleared
    ''' first, so rows the XML does not reach keep whatever they held.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As System.Xml.XmlDocument, _
                             ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' With On Error Resume Next, any failing statement is skipped and the walk goes on. An
        ' element shaped differently from what the indexing expects leaves those cells unchanged
        ' rather than aborting the import.
        On Error Resume Next
        ' strVar is concatenated straight before RootNodeName in the XPath and later stripped from
        ' every child name. It must therefore be the exact prefix text, including any separator,
        ' that the element names carry, and nsmgr must be able to resolve it. "//" takes the first
        ' matching element anywhere in the document.
        Dim xmlnodelist As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root is absent the method returns before the change handlers at the end, so the
        ' grids and boxes are left as they were.
        If xmlnodelist Is Nothing Then Exit Sub
        If (xmlnodelist.HasChildNodes) Then
            Dim nod As XmlNode
            ' Only direct children of the root are examined; a category element nested one level
            ' deeper would not be matched.
            For i As Integer = 0 To xmlnodelist.ChildNodes.Count - 1
                nod = xmlnodelist.ChildNodes(i)
                If nod IsNot Nothing Then
                    ' Children whose prefix-stripped name matches no case fall through and are
                    ' ignored.
                    Select Case nod.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If (nod.HasChildNodes) Then
                                ' j counts every child of the category, totals included, and
                                ' doubles as the grid row. Donee rows therefore land at the
                                ' positions the DoneeWithPan elements hold among their siblings.
                                For j As Integer = 0 To nod.ChildNodes.Count - 1
                                    ' Keeps at least one spare row past j. Example: a grid
                                    ' starting at 1 row, with a category holding two DoneeWithPan
                                    ' elements followed by the two totals, sees j = 0..3. Each
                                    ' step adds a row, so the grid ends at 5 rows, with donees in
                                    ' rows 0 and 1.
                                    If j >= Me.spr80GA_Sheet1.RowCount - 1 Then
                                        Me.spr80GA_Sheet1.RowCount += 1
                                    End If
                                    Select Case nod.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (nod.ChildNodes(j).HasChildNodes) Then
                                                For k As Integer = 0 To nod.ChildNodes(j).ChildNodes.Count - 1
                                                    ' Donee fields are dispatched by name, so their
                                                    ' order inside DoneeWithPan does not matter, unlike
                                                    ' the address parts below.
                                                    Dim xd As XmlElement = nod.ChildNodes(j).ChildNodes(k)
                                                    If xd IsNot Nothing Then
                                                        Select Case xd.Name.Replace(strVar, "")
                                                            ' Column map: 0 name, 1 to 4 address, 5 PAN, 6
                                                            ' donation amount, 7 eligible amount. The same map
                                                            ' is repeated in all four category branches, so a
                                                            ' column change has to be made in each.
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(j, 0).Text = xd.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(j, 5).Text = xd.InnerText
                                                            ' Address parts are read by position, not by name.
                                                            ' Children 0, 1 and 3 go to columns 1, 2 and 4 as
                                                            ' text, and child 2 passes through DecodeState
                                                            ' before landing in column 3. If the address element
                                                            ' has fewer children, each out-of-range read is
                                                            ' skipped and its cell keeps its old text.
                                                            Case "AddressDetail"
                                                                spr80GA_Sheet1.Cells(j, 1).Text = xd.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(j, 2).Text = xd.ChildNodes(1).InnerText
                                                                spr80GA_Sheet1.Cells(j, 3).Text = DecodeState(xd.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(j, 4).Text = xd.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 6).Text = xd.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 7).Text = xd.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        ' Category totals are copied as raw text from the XML, not
                                        ' summed from the grid rows.
                                        Case "TotEligibleDon100Percent"
                                            txtElgAmtTotal80GA.Text = nod.ChildNodes(j).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = nod.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If

                        ' Same row growth and column mapping as the Don100Percent branch,
                        ' targeting spr80GB and the 80GB total boxes; only the total element names
                        ' differ.
                        Case "Don50PercentNoApprReqd"
                            'Next: For 50% GR B

                            If (nod.HasChildNodes) Then
                                For j As Integer = 0 To nod.ChildNodes.Count - 1
                                    If j >= Me.spr80GB_Sheet1.RowCount - 1 Then
                                        Me.spr80GB_Sheet1.RowCount += 1
                                    End If
                                    Select Case nod.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (nod.ChildNodes(j).HasChildNodes) Then
                                                For k As Integer = 0 To nod.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xd As XmlElement = nod.ChildNodes(j).ChildNodes(k)
                                                    If xd IsNot Nothing Then
                                                        Select Case xd.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(j, 0).Text = xd.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(j, 5).Text = xd.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(j, 1).Text = xd.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(j, 2).Text = xd.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(j, 3).Text = DecodeState(xd.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(j, 4).Text = xd.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 6).Text = xd.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 7).Text = xd.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        Case "TotEligibleDon50Percent"
                                            txtElgAmtTotal80GB.Text = nod.ChildNodes(j).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = nod.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same handling again for spr80GC and its two total boxes, keyed by the
                        ' ApprReqd total names.
                        Case "Don100PercentApprReqd"
                            If (nod.HasChildNodes) Then
                                For j As Integer = 0 To nod.ChildNodes.Count - 1
                                    If j >= Me.spr80GC_Sheet1.RowCount - 1 Then
                                        Me.spr80GC_Sheet1.RowCount += 1
                                    End If
                                    Select Case nod.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (nod.ChildNodes(j).HasChildNodes) Then
                                                For k As Integer = 0 To nod.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xd As XmlElement = nod.ChildNodes(j).ChildNodes(k)
                                                    If xd IsNot Nothing Then
                                                        Select Case xd.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(j, 0).Text = xd.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(j, 5).Text = xd.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(j, 1).Text = xd.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(j, 2).Text = xd.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(j, 3).Text = DecodeState(xd.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(j, 4).Text = xd.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 6).Text = xd.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 7).Text = xd.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = nod.ChildNodes(j).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = nod.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same handling for spr80GD; like the other branches, a total element also
                        ' advances j and adds a grid row.
                        Case "Don50PercentApprReqd"
                            If (nod.HasChildNodes) Then
                                For j As Integer = 0 To nod.ChildNodes.Count - 1
                                    If j >= Me.spr80GD_Sheet1.RowCount - 1 Then
                                        Me.spr80GD_Sheet1.RowCount += 1
                                    End If
                                    Select Case nod.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If (nod.ChildNodes(j).HasChildNodes) Then
                                                For k As Integer = 0 To nod.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim xd As XmlElement = nod.ChildNodes(j).ChildNodes(k)
                                                    If xd IsNot Nothing Then
                                                        Select Case xd.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(j, 0).Text = xd.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(j, 5).Text = xd.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(j, 1).Text = xd.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(j, 2).Text = xd.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(j, 3).Text = DecodeState(xd.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(j, 4).Text = xd.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 6).Text = xd.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 7).Text = xd.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = nod.ChildNodes(j).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = nod.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The overall totals sit directly under the root rather than inside a
                        ' category, so the element's whole InnerText is taken.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = nod.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = nod.InnerText
                    End Select
                End If
            Next i
        End If
        ' The change handlers run by hand only after all data is written, in the order B, A, C, D,
        ' with Nothing for sender and event arguments. They run even when the root had no
        ' children. Any error they raise is also swallowed by On Error Resume Next.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)

    End Sub

    ''' <summary>
    ''' Fills column 2 of the fixed-row grid sprSch80IA: four deduction elements map to rows 0
    ''' through 3 and the schedule total to row 4. Unlike the 80G import, no rows are added and no
    ''' handler is called afterwards.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As System.Xml.XmlDocument, _
                          ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim x80 As Integer = 1
        ' Root lookup works as in the 80G import: the prefix is concatenated before the root name,
        ' and a missing root leaves the grid untouched.
        Dim xmlnodelist As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlnodelist Is Nothing Then Exit Sub
        If (xmlnodelist.HasChildNodes) Then
            Dim nod As XmlNode
            For i As Integer = 0 To xmlnodelist.ChildNodes.Count - 1
                nod = xmlnodelist.ChildNodes(i)
                If nod IsNot Nothing Then
                    Select Case nod.Name.Replace(strVar, "")
                        ' This case matches but does nothing, so a section code element has the
                        ' same effect as an unlisted name.
                        Case "Sch80SectionCode"

                        Case "DeductUs80_IA_4_ii"
                            ' The amount is taken by position: the second child of the section
                            ' element, then that child's first child. Example: for a
                            ' DeductUs80_IA_4_ii element whose second child wraps one amount
                            ' element, that amount's text goes to row 0, column 2. With fewer
                            ' children the index fails and the cell keeps its old text.
                            Me.sprSch80IA_Sheet1.Cells(0, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iii"
                            Me.sprSch80IA_Sheet1.Cells(1, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iv"
                            Me.sprSch80IA_Sheet1.Cells(2, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_v"
                            Me.sprSch80IA_Sheet1.Cells(3, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText
                        Case "TotSchedule80_IA"
                            ' The total is the whole InnerText of TotSchedule80_IA; if that
                            ' element had child elements, their texts would be run together into
                            ' the cell.
                            Me.sprSch80IA_Sheet1.Cells(4, 2).Text = nod.InnerText
                            'End 80IA

                    End Select
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Same scheme as the 80-IA import, for sprSch80IB. Twelve deduction elements fill rows 0
    ''' through 11 and the total fills row 12, and each row reads the first child of its element's
    ''' second child.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As System.Xml.XmlDocument, _
                          ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim x80 As Integer = 1
        ' When the root is not found the method exits and the grid keeps its previous contents.
        Dim xmlnodelist As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlnodelist Is Nothing Then Exit Sub
        If (xmlnodelist.HasChildNodes) Then
            Dim nod As XmlNode
            For i As Integer = 0 To xmlnodelist.ChildNodes.Count - 1
                nod = xmlnodelist.ChildNodes(i)
                If nod IsNot Nothing Then
                    Select Case nod.Name.Replace(strVar, "")
                        ' Row positions are fixed by this Select, so reordering or inserting grid
                        ' rows means changing these indices; the order of the elements in the XML
                        ' does not matter.
                        Case "DeductJKLocUs80_IB_4_Und"
                            Me.sprSch80IB_Sheet1.Cells(0, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductBackStatesUs80_IB_4_Und"
                            Me.sprSch80IB_Sheet1.Cells(1, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText


                        Case "DeductBackDisttUs80_IB_5_Und"
                            Me.sprSch80IB_Sheet1.Cells(2, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductMultiplexUs80_IB_7A_Und"
                            Me.sprSch80IB_Sheet1.Cells(3, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductConvCentUs80_IB_7B_Und"
                            Me.sprSch80IB_Sheet1.Cells(4, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductMinOilUs80_IB_9_Und"
                            Me.sprSch80IB_Sheet1.Cells(5, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductHousUs80_IB_10_Und"
                            Me.sprSch80IB_Sheet1.Cells(6, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductColdChainUs80_IB_11_Und"
                            Me.sprSch80IB_Sheet1.Cells(7, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductFruitVegUs80_IB_11A_Und"
                            Me.sprSch80IB_Sheet1.Cells(8, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            Me.sprSch80IB_Sheet1.Cells(9, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductRurHospUs80_IB_11B_Und"
                            Me.sprSch80IB_Sheet1.Cells(10, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            Me.sprSch80IB_Sheet1.Cells(11, 2).Text = nod.ChildNodes(1).ChildNodes(0).InnerText

                        ' This case matches but does nothing, so a section code element has the
                        ' same effect as an unlisted name.
                        Case "Sch80SectionCode"

                        Case "TotSchedule80_IB"
                            ' The schedule total goes to row 12, one below the last deduction row,
                            ' taken as the element's whole InnerText.
                            Me.sprSch80IB_Sheet1.Cells(12, 2).Text = nod.InnerText
                            'End 80IB

                    End Select
                End If
            Next i
        End If
    End Sub

End Class
