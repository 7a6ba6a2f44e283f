' Loads values from an XML document into this form's spreadsheet grids and text boxes, with one
' routine per schedule section. Each routine finds its section with an XPath search for the
' prefixed root name. It then walks the section's children in document order, strips the prefix
' from each element name, and sends the value to a fixed grid cell or text box chosen by the bare
' name. Values are copied as raw InnerText, except the third address part, which passes through
' DecodeState. Every routine runs under On Error Resume Next, so a short or malformed node leaves
' its target unchanged and the walk carries on.
Option Strict Off
Option Explicit On
Imports System.Windows.Forms
Imports CrystalDecisions.CrystalReports.Engine
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills four grids (spr80GA to spr80GD) and their paired total text boxes from one section,
    ''' then runs the four grid change handlers. Each of the four sections has the same layout and
    ''' differs only in its target controls and the names of its total elements.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any runtime error, such as indexing a missing child or a cast that fails, skips only the
        ' failing statement and loading continues, so partial or odd XML still fills whatever it
        ' can.
        On Error Resume Next
        Dim oNode As System.Xml.XmlNode
        Dim oInnerNode As System.Xml.XmlNode
        Dim i As Integer
        ' With strVar "p:" and RootNodeName "Schedule80G", the query is //p:Schedule80G, and the
        ' first match anywhere in the document is used. If nsmgr cannot resolve the prefix, the
        ' query raises an error, oNode stays Nothing, and the next line exits.
        oNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing section exits here, before the change handlers at the end run, so those
        ' handlers only run when the root node exists.
        If oNode Is Nothing Then Exit Sub
        If oNode.HasChildNodes Then
            For i = 0 To oNode.ChildNodes.Count - 1
                oInnerNode = oNode.ChildNodes(i)
                If Not oInnerNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, so the bare names below are compared with the prefix text taken out.
                    Select Case oInnerNode.Name.Replace(strVar, "")
                        ' Children of this node are either DoneeWithPan entries or the two total
                        ' elements; the entries fill grid rows and the totals fill text boxes.
                        Case "Don100Percent"
                            If oInnerNode.HasChildNodes Then
                                For j As Integer = 0 To oInnerNode.ChildNodes.Count - 1
                                    ' The grid row index is j, the child's position among all
                                    ' children of this node, total elements included. The sheet is
                                    ' grown by one whenever j reaches the last row, so a spare row
                                    ' always stays below the highest index used. Example: RowCount
                                    ' 3 and j = 2 gives 2 >= 2, so RowCount becomes 4.
                                    If j >= spr80GA_Sheet1.RowCount - 1 Then
                                        spr80GA_Sheet1.RowCount += 1
                                    End If
                                    ' Total elements also advance j, so if they come between
                                    ' entries, the row at their position is left blank in the
                                    ' grid.
                                    Select Case oInnerNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If oInnerNode.ChildNodes(j).HasChildNodes Then
                                                ' Each field of one entry is matched by its bare
                                                ' name, so field order inside the entry does not
                                                ' matter, except inside AddressDetail.
                                                For k As Integer = 0 To oInnerNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim oElement As System.Xml.XmlElement
                                                    oElement = CType(oInnerNode.ChildNodes(j).ChildNodes(k), System.Xml.XmlElement)
                                                    If Not oElement Is Nothing Then
                                                        Select Case oElement.Name.Replace(strVar, "")
                                                            ' Column layout for every entry row: 0 name, 1 to 4
                                                            ' address parts, 5 DoneePAN, 6 DonationAmt, 7
                                                            ' EligibleDonationAmt.
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(j, 0).Text = oElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(j, 5).Text = oElement.InnerText
                                                            ' Address parts are read by position rather than by
                                                            ' name: children 0 to 3 go to columns 1 to 4. If
                                                            ' there are fewer than four children, the first
                                                            ' missing index raises, that assignment is skipped,
                                                            ' and the cells already written keep their values.
                                                            Case "AddressDetail"
                                                                spr80GA_Sheet1.Cells(j, 1).Text = oElement.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(j, 2).Text = oElement.ChildNodes(1).InnerText
                                                                ' Only the third address part is passed through
                                                                ' DecodeState before display; the other parts are
                                                                ' copied as they are.
                                                                spr80GA_Sheet1.Cells(j, 3).Text = DecodeState(oElement.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(j, 4).Text = oElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 6).Text = oElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 7).Text = oElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Section totals are copied as text from the XML, not
                                        ' summed from the grid rows filled above.
                                        Case "TotEligibleDon100Percent"
                                            txtElgAmtTotal80GA.Text = oInnerNode.ChildNodes(j).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = oInnerNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same handling as Don100Percent, but rows go to spr80GB and totals to
                        ' txtElgAmtTotal80GB and txtTotal80GB, with their own total element names.
                        Case "Don50PercentNoApprReqd"
                            If oInnerNode.HasChildNodes Then
                                For j As Integer = 0 To oInnerNode.ChildNodes.Count - 1
                                    ' Same row-growth rule, applied to spr80GB's own row count.
                                    If j >= spr80GB_Sheet1.RowCount - 1 Then
                                        spr80GB_Sheet1.RowCount += 1
                                    End If
                                    Select Case oInnerNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If oInnerNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To oInnerNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim oElement As System.Xml.XmlElement
                                                    oElement = CType(oInnerNode.ChildNodes(j).ChildNodes(k), System.Xml.XmlElement)
                                                    If Not oElement Is Nothing Then
                                                        Select Case oElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(j, 0).Text = oElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(j, 5).Text = oElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(j, 1).Text = oElement.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(j, 2).Text = oElement.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(j, 3).Text = DecodeState(oElement.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(j, 4).Text = oElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 6).Text = oElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 7).Text = oElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Note the eligible-total name here has no NoApprReqd
                                        ' suffix, unlike the section name and the other total.
                                        Case "TotEligibleDon50Percent"
                                            txtElgAmtTotal80GB.Text = oInnerNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = oInnerNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same handling again, filling spr80GC and the 80GC total boxes.
                        Case "Don100PercentApprReqd"
                            If oInnerNode.HasChildNodes Then
                                For j As Integer = 0 To oInnerNode.ChildNodes.Count - 1
                                    If j >= spr80GC_Sheet1.RowCount - 1 Then
                                        spr80GC_Sheet1.RowCount += 1
                                    End If
                                    Select Case oInnerNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If oInnerNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To oInnerNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim oElement As System.Xml.XmlElement
                                                    oElement = CType(oInnerNode.ChildNodes(j).ChildNodes(k), System.Xml.XmlElement)
                                                    If Not oElement Is Nothing Then
                                                        Select Case oElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(j, 0).Text = oElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(j, 5).Text = oElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(j, 1).Text = oElement.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(j, 2).Text = oElement.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(j, 3).Text = DecodeState(oElement.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(j, 4).Text = oElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 6).Text = oElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 7).Text = oElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Totals for this section are matched by names ending in
                                        ' ApprReqd.
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = oInnerNode.ChildNodes(j).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = oInnerNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same handling for the last section, filling spr80GD and the 80GD total
                        ' boxes.
                        Case "Don50PercentApprReqd"
                            If oInnerNode.HasChildNodes Then
                                For j As Integer = 0 To oInnerNode.ChildNodes.Count - 1
                                    If j >= spr80GD_Sheet1.RowCount - 1 Then
                                        spr80GD_Sheet1.RowCount += 1
                                    End If
                                    Select Case oInnerNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If oInnerNode.ChildNodes(j).HasChildNodes Then
                                                For k As Integer = 0 To oInnerNode.ChildNodes(j).ChildNodes.Count - 1
                                                    Dim oElement As System.Xml.XmlElement
                                                    oElement = CType(oInnerNode.ChildNodes(j).ChildNodes(k), System.Xml.XmlElement)
                                                    If Not oElement Is Nothing Then
                                                        Select Case oElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(j, 0).Text = oElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(j, 5).Text = oElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(j, 1).Text = oElement.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(j, 2).Text = oElement.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(j, 3).Text = DecodeState(oElement.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(j, 4).Text = oElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 6).Text = oElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 7).Text = oElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Matched against the bare name, so the prefix must
                                        ' already be stripped for these total names to match.
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = oInnerNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = oInnerNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' These two overall totals are direct children of the root node, so they
                        ' are read from the node's whole InnerText. Any nested text would be
                        ' joined into one string.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = oInnerNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = oInnerNode.InnerText
                    End Select
                End If
            Next
        End If
        ' All four handlers are called with Nothing for sender and event arguments once every cell
        ' and box is filled, in the order B, A, C, D. They run even when the root node had no
        ' children.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills column 2 of sprSch80IA in fixed rows: one row for each of four known deduction
    ''' elements, then the total in row 4.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any missing child index skips only that one cell assignment.
        On Error Resume Next
        Dim j As Integer = 1
        Dim oNode As System.Xml.XmlNode
        Dim oInnerNode As System.Xml.XmlNode
        Dim i As Integer
        ' Same prefixed XPath lookup as the other import routines; a missing section or a prefix
        ' that cannot be resolved ends the routine with the grid unchanged.
        oNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If oNode Is Nothing Then Exit Sub
        If oNode.HasChildNodes Then
            For i = 0 To oNode.ChildNodes.Count - 1
                oInnerNode = oNode.ChildNodes(i)
                If Not oInnerNode Is Nothing Then
                    ' Dispatch is by bare name, so the order of elements in the XML does not
                    ' decide which row they fill; each name has one fixed row.
                    Select Case oInnerNode.Name.Replace(strVar, "")
                        ' Sch80SectionCode is matched on purpose so that it is ignored, with no
                        ' cell written.
                        Case "Sch80SectionCode"
                        ' The value is taken by position: the first child of the element's second
                        ' child. A different layout lands the wrong text or raises, and the cell
                        ' is then left as it was.
                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(0, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(1, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(2, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(3, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The total is the element's whole InnerText, written to row 4, below the
                        ' four deduction rows.
                        Case "TotSchedule80_IA"
                            sprSch80IA_Sheet1.Cells(4, 2).Text = oInnerNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same pattern as ImportSchedule80_IA, for sprSch80IB: twelve named deduction elements go to
    ''' rows 0 to 11 of column 2, and the total goes to row 12.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        On Error Resume Next
        Dim j As Integer = 1
        Dim oNode As System.Xml.XmlNode
        Dim oInnerNode As System.Xml.XmlNode
        Dim i As Integer
        ' Uses the same lookup rules: strVar prefixes the root name, and nsmgr must resolve that
        ' prefix or the routine exits with nothing filled.
        oNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If oNode Is Nothing Then Exit Sub
        If oNode.HasChildNodes Then
            For i = 0 To oNode.ChildNodes.Count - 1
                oInnerNode = oNode.ChildNodes(i)
                If Not oInnerNode Is Nothing Then
                    ' Names are compared after the prefix is removed, so each Case below lists the
                    ' bare element name.
                    Select Case oInnerNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"
                        ' Each deduction value again comes from ChildNodes(1).ChildNodes(0), the
                        ' second child's first child. Rows follow the order of the Case list, not
                        ' the order in the document.
                        Case "DeductJKLocUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(0, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Text = oInnerNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The total fills row 12, the row after the last deduction row (11), and
                        ' its whole InnerText is used as the value.
                        Case "TotSchedule80_IB"
                            sprSch80IB_Sheet1.Cells(12, 2).Text = oInnerNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
