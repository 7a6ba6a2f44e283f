' Loads the deduction schedules of a parsed XML return into the grids and text boxes of this form.
' Each routine finds one root element through an XPath built from a prefix and a root name. It
' walks that element's direct children, removes the prefix from each child's name, and copies
' matching values into fixed cells. The 80G routine fills four grids, one per donation category,
' adding rows as needed, and then runs the four grid change handlers. The other two routines fill
' one column of fixed rows. All three run under On Error Resume Next, so a missing or malformed
' node skips the failing statement instead of stopping the import.
Imports System.Xml
Imports Microsoft.VisualBasic
Imports Microsoft.VisualBasic.FileIO
Imports System.Data.OleDb
Imports System.Runtime.InteropServices

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is placed before RootNodeName in the XPath and then removed from every child name
    ''' before matching, so one set of Case labels serves prefixed and unprefixed documents. nsmgr
    ''' must map any prefix used in strVar, or the query finds nothing. A category element holds
    ''' DoneeWithPan children and two total elements; the root also holds two overall totals.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, _
                                ByRef nsmgr As XmlNamespaceManager)
        ' Any failure, such as a missing address part or a failed cast, moves on to the next
        ' statement. The result can be a partly filled row rather than an error shown to the
        ' caller.
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim TmpNode As XmlNode
        Dim TmpElement As XmlElement
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer

        ' The leading "//" matches the first such element anywhere in the document. If none
        ' exists, the routine leaves every control untouched, and the change handlers at the end
        ' are not run either.
        TmpNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TmpNode Is Nothing Then Exit Sub

        If TmpNode.HasChildNodes Then
            ' Only direct children are examined here. Text or comment nodes have names that match
            ' no Case, so they are passed over.
            For i = 0 To TmpNode.ChildNodes.Count - 1
                ChildNode = TmpNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    ' Grows the grid whenever j reaches its last row, so a spare
                                    ' row stays past the current index. Example: with RowCount 3,
                                    ' j = 2 satisfies 2 >= 3 - 1, and RowCount becomes 4. The two
                                    ' total elements also take j indices, so they can add rows
                                    ' that receive no values.
                                    If j >= spr80GA_Sheet1.RowCount - 1 Then spr80GA_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                        ' The grid row equals the child's position within the
                                        ' category. If a total element came before the donees, the
                                        ' row at its index would stay blank.
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(j).HasChildNodes Then
                                                For k = 0 To ChildNode.ChildNodes(j).ChildNodes.Count - 1
                                                    ' Column layout shared by all four grids: 0 name, 1
                                                    ' to 4 address parts, 5 PAN, 6 donation amount, 7
                                                    ' eligible amount.
                                                    TmpElement = CType(ChildNode.ChildNodes(j).ChildNodes(k), XmlElement)
                                                    If Not TmpElement Is Nothing Then
                                                        Select Case TmpElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(j, 0).Text = TmpElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(j, 5).Text = TmpElement.InnerText
                                                            ' Address parts are read by position, so their order
                                                            ' in the XML decides the columns. The third part
                                                            ' goes through DecodeState before it is shown. If a
                                                            ' part is absent, the null result throws, the error
                                                            ' is skipped, and that cell keeps its earlier text.
                                                            Case "AddressDetail"
                                                                spr80GA_Sheet1.Cells(j, 1).Text = TmpElement.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(j, 2).Text = TmpElement.ChildNodes(1).InnerText
                                                                spr80GA_Sheet1.Cells(j, 3).Text = DecodeState(TmpElement.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(j, 4).Text = TmpElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 6).Text = TmpElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(j, 7).Text = TmpElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Category totals go to text boxes, not to a grid row.
                                        Case "TotEligibleDon100Percent"
                                            txtElgAmtTotal80GA.Text = ChildNode.ChildNodes(j).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = ChildNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same row growth and column layout as the first category, aimed at the B
                        ' grid and its two total boxes.
                        Case "Don50PercentNoApprReqd"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    If j >= spr80GB_Sheet1.RowCount - 1 Then spr80GB_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(j).HasChildNodes Then
                                                For k = 0 To ChildNode.ChildNodes(j).ChildNodes.Count - 1
                                                    TmpElement = CType(ChildNode.ChildNodes(j).ChildNodes(k), XmlElement)
                                                    If Not TmpElement Is Nothing Then
                                                        Select Case TmpElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(j, 0).Text = TmpElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(j, 5).Text = TmpElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(j, 1).Text = TmpElement.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(j, 2).Text = TmpElement.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(j, 3).Text = DecodeState(TmpElement.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(j, 4).Text = TmpElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 6).Text = TmpElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(j, 7).Text = TmpElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' This category's eligible-total tag lacks the NoApprReqd
                                        ' suffix that its other tag carries. The label must match
                                        ' the incoming name exactly.
                                        Case "TotEligibleDon50Percent"
                                            txtElgAmtTotal80GB.Text = ChildNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = ChildNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same layout again, for the C grid and its total boxes.
                        Case "Don100PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    If j >= spr80GC_Sheet1.RowCount - 1 Then spr80GC_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(j).HasChildNodes Then
                                                For k = 0 To ChildNode.ChildNodes(j).ChildNodes.Count - 1
                                                    TmpElement = CType(ChildNode.ChildNodes(j).ChildNodes(k), XmlElement)
                                                    If Not TmpElement Is Nothing Then
                                                        Select Case TmpElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(j, 0).Text = TmpElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(j, 5).Text = TmpElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(j, 1).Text = TmpElement.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(j, 2).Text = TmpElement.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(j, 3).Text = DecodeState(TmpElement.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(j, 4).Text = TmpElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 6).Text = TmpElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(j, 7).Text = TmpElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = ChildNode.ChildNodes(j).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = ChildNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' Same layout again, for the D grid and its total boxes.
                        Case "Don50PercentApprReqd"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    If j >= spr80GD_Sheet1.RowCount - 1 Then spr80GD_Sheet1.RowCount += 1
                                    Select Case ChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode.ChildNodes(j).HasChildNodes Then
                                                For k = 0 To ChildNode.ChildNodes(j).ChildNodes.Count - 1
                                                    TmpElement = CType(ChildNode.ChildNodes(j).ChildNodes(k), XmlElement)
                                                    If Not TmpElement Is Nothing Then
                                                        Select Case TmpElement.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(j, 0).Text = TmpElement.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(j, 5).Text = TmpElement.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(j, 1).Text = TmpElement.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(j, 2).Text = TmpElement.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(j, 3).Text = DecodeState(TmpElement.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(j, 4).Text = TmpElement.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 6).Text = TmpElement.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(j, 7).Text = TmpElement.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = ChildNode.ChildNodes(j).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = ChildNode.ChildNodes(j).InnerText
                                    End Select
                                Next
                            End If
                        ' The overall totals are direct children of the root, outside the four
                        ' categories. They are copied as given and not recomputed here.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = ChildNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If

        ' The handlers run only after every cell and total box is filled, so any recalculation
        ' they do sees the imported values. They receive Nothing for sender and event arguments,
        ' so they must not rely on either.
        spr80GB_Change(Nothing, Nothing)
        spr80GA_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Fills rows 0 to 3, column 2, of the 80-IA grid from four deduction elements and puts the
    ''' schedule total in row 4. Each deduction value is read as the first child of the element's
    ''' second child. The position matters: if the order is different, another value is copied, or
    ''' the error is skipped and the cell is left as it was.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, _
                                ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim TmpNode As XmlNode
        ' The loop sets i to 0, so this starting value of 1 has no effect.
        Dim i As Integer = 1

        TmpNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TmpNode Is Nothing Then Exit Sub
        If TmpNode.HasChildNodes Then

            For i = 0 To TmpNode.ChildNodes.Count - 1
                ChildNode = TmpNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        ' Listed with no body, so the section code is read past exactly like an
                        ' unmatched name.
                        Case "Sch80SectionCode"
                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(0, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(1, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(2, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(3, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "TotSchedule80_IA"
                            ' InnerText joins the text of all descendants. The total comes through
                            ' as one number only when the element holds just that value.
                            sprSch80IA_Sheet1.Cells(4, 2).Text = ChildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Same traversal as the 80-IA routine, but with twelve deduction elements in rows 0 to 11 of
    ''' column 2 and no total row. Each value again comes from the first child of the element's
    ''' second child.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, _
                               ByRef nsmgr As XmlNamespaceManager)
        ' As in the other routines, an element without the expected nested children makes the read
        ' fail silently, and its cell stays as it was.
        On Error Resume Next
        Dim ChildNode As XmlNode
        Dim TmpNode As XmlNode
        Dim i As Integer = 1

        TmpNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TmpNode Is Nothing Then Exit Sub
        If TmpNode.HasChildNodes Then

            For i = 0 To TmpNode.ChildNodes.Count - 1
                ChildNode = TmpNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Sch80SectionCode"

                        ' Row order here follows the Case order, not the order of elements in the
                        ' XML, so each element always lands in the same row.
                        Case "DeductJKLocUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(0, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' The two 11A elements go to separate rows, 8 and 9.
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                        ' This tag has no underscore between 80 and IB, unlike the others. The
                        ' label has to match the incoming name character for character, or this
                        ' row is never filled.
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Text = ChildNode.ChildNodes(1).ChildNodes(0).InnerText
                    End Select
                End If
            Next
        End If
    End Sub

End Class
