' Copies values from an XML document into grid sheets on the form, one routine per tax schedule.
' Each routine finds its schedule element anywhere in the document with an XPath built from the
' prefix strVar plus a fixed name, resolved through the caller's namespace manager. It then walks
' the element's children and picks the target cell by comparing each child's name, with strVar
' removed, against fixed names. DDT and BBS fill one column per child plus a detail sheet,
' ScheduleIT fills one row per child, and 80-IA and 80-IB fill fixed rows of column 2. Each
' routine runs under On Error Resume Next, so a failing statement is skipped and the import goes
' on.
Imports System.Xml

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprDDT_Sheet1 column by column and sprDDTDetails_Sheet1 row by row from the first
    ''' ScheduleDDT element. strVar is added in front of the searched name and also stripped from
    ''' every child name, so it must match the prefix used in the document.
    ''' </summary>
    Private Sub ImportDDT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A missing child, such as ChildNodes(3) on a node with only two children, raises an error
        ' that is skipped here, so that cell keeps whatever it held before the import.
        On Error Resume Next
        ' Counts TaxPaymentOnDDTndBBS entries across all DDT children, starting at 1 on the first
        ' entry, so the detail row written is iDetailRow - 1.
        Dim iDetailRow As Integer = 0
        Dim node As XmlNode
        Dim node1 As XmlNode
        ' The leading // searches the whole document, and SelectSingleNode returns only the first
        ' match in document order; no match ends the import with the sheets unchanged.
        Dim ndParentofBalheet As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDDT", nsmgr)
        If ndParentofBalheet Is Nothing Then
            Exit Sub
        End If
        If ndParentofBalheet.HasChildNodes Then
            ' The loop runs Count - 3 times, so DDTAdvanceNext is called once for each child
            ' beyond three; for example 5 children give i = 6 to 7, which is two calls.
            If ndParentofBalheet.ChildNodes.Count > 3 Then
                For i As Integer = 6 To ndParentofBalheet.ChildNodes.Count + 2
                    DDTAdvanceNext()
                Next
            End If
            ' Child i always writes to column i + 4, so the first child lands in column 4; a child
            ' that is not named DDT still uses up its index, and its column is left untouched.
            For i As Integer = 0 To ndParentofBalheet.ChildNodes.Count - 1
                node = ndParentofBalheet.ChildNodes(i)
                If node IsNot Nothing Then
                    ' Replace removes strVar wherever it occurs in the name, not only at the
                    ' start, before the name is compared.
                    Select Case node.Name.Replace(strVar, "")
                        Case "DDT"
                            For j As Integer = 0 To node.ChildNodes.Count - 1
                                node1 = node.ChildNodes(j)
                                If node1 IsNot Nothing Then
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            ' IsDate and CDate parse by the current culture; the
                                            ' cell gets the date as dd/MM/yyyy text, and an
                                            ' unparsable date leaves the cell as it was.
                                            If IsDate(node1.InnerText) Then
                                                sprDDT_Sheet1.Cells(0, i + 4).Text = CDate(node1.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                        Case "RateDividPrevYr"
                                            ' Val reads the leading numeric part and gives 0 for
                                            ' text that is not a number, so "12.5x" becomes 12.5
                                            ' and an empty element becomes 0.
                                            sprDDT_Sheet1.Cells(1, i + 4).Value = Val(node1.InnerText)
                                        Case "AmtAnyDividDeclarOrPaid"
                                            sprDDT_Sheet1.Cells(2, i + 4).Value = Val(node1.InnerText)
                                        Case "AmtRednAsPer115O1A"
                                            sprDDT_Sheet1.Cells(3, i + 4).Value = Val(node1.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            ' The four children are taken by position, not by
                                            ' name, into rows 4 to 7; each statement fails on its
                                            ' own, so three children still fill rows 4 to 6.
                                            sprDDT_Sheet1.Cells(4, i + 4).Value = Val(node1.ChildNodes(0).InnerText)
                                            sprDDT_Sheet1.Cells(5, i + 4).Value = Val(node1.ChildNodes(1).InnerText)
                                            sprDDT_Sheet1.Cells(6, i + 4).Value = Val(node1.ChildNodes(2).InnerText)
                                            sprDDT_Sheet1.Cells(7, i + 4).Value = Val(node1.ChildNodes(3).InnerText)
                                        Case "IntPayUs115P"
                                            sprDDT_Sheet1.Cells(8, i + 4).Value = Val(node1.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprDDT_Sheet1.Cells(9, i + 4).Value = Val(node1.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            ' A row is added only when the counter passes the
                                            ' current RowCount, so rows that already exist are
                                            ' overwritten and rows past the last imported entry
                                            ' keep their earlier content.
                                            iDetailRow += 1
                                            If iDetailRow > sprDDTDetails_Sheet1.RowCount Then
                                                sprDDTDetails_Sheet1.RowCount += 1
                                            End If
                                            ' Stores the 1-based position of the parent DDT child,
                                            ' which ties the detail row to grid column i + 4; the
                                            ' second child (i = 1) writes to column 5 and labels
                                            ' its details "2".
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 0).Text = (i + 1).ToString
                                            If IsDate(node1.ChildNodes(0).InnerText) Then
                                                sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 1).Text = CDate(node1.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            ' The second child holds two sub-elements, read by
                                            ' position into columns 2 and 3.
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 2).Text = node1.ChildNodes(1).ChildNodes(0).InnerText
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 3).Text = node1.ChildNodes(1).ChildNodes(1).InnerText
                                            ' Columns 2 to 6 take the raw text without Val, so
                                            ' these cells hold strings rather than numbers.
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 4).Text = node1.ChildNodes(2).InnerText
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 5).Text = node1.ChildNodes(3).InnerText
                                            sprDDTDetails_Sheet1.Cells(iDetailRow - 1, 6).Text = node1.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            ' Rows 10 and 11 come after the payment details in the
                                            ' grid, whatever order the elements have in the
                                            ' document.
                                            sprDDT_Sheet1.Cells(10, i + 4).Value = Val(node1.InnerText)
                                        Case "NetDDTPayableOrRefund"
                                            sprDDT_Sheet1.Cells(11, i + 4).Value = Val(node1.InnerText)
                                    End Select
                                End If
                            Next
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Does the same work as ImportDDT for the ScheduleBBS element, writing to sprBBS_Sheet1 and
    ''' sprBBSDetail_Sheet1 with the same column offset of i + 4 and the same detail-row numbering.
    ''' </summary>
    Private Sub ImportBBS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim iDetailRow As Integer = 0
        Dim node As XmlNode
        Dim node1 As XmlNode
        ' Finds only the first ScheduleBBS in document order; if there is none, the BBS sheets are
        ' left as they were.
        Dim ndParentofBalheet As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBBS", nsmgr)
        If ndParentofBalheet Is Nothing Then
            Exit Sub
        End If
        If ndParentofBalheet.HasChildNodes Then
            If ndParentofBalheet.ChildNodes.Count > 3 Then
                ' Calls BBSAdvanceNext Count - 3 times, one call for each child beyond three, as
                ' in the DDT import.
                For i As Integer = 6 To ndParentofBalheet.ChildNodes.Count + 2
                    BBSAdvanceNext()
                Next
            End If
            For i As Integer = 0 To ndParentofBalheet.ChildNodes.Count - 1
                node = ndParentofBalheet.ChildNodes(i)
                If node IsNot Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        Case "BBS"
                            For j As Integer = 0 To node.ChildNodes.Count - 1
                                node1 = node.ChildNodes(j)
                                If node1 IsNot Nothing Then
                                    Select Case node1.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            If IsDate(node1.InnerText) Then
                                                sprBBS_Sheet1.Cells(0, i + 4).Text = CDate(node1.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                        ' Rows 1 to 3 take the three BBS amount elements in place
                                        ' of the dividend amounts used by the DDT grid.
                                        Case "CmpBuyBckShrAmt"
                                            sprBBS_Sheet1.Cells(1, i + 4).Value = Val(node1.InnerText)
                                        Case "CmpRecShrAmt"
                                            sprBBS_Sheet1.Cells(2, i + 4).Value = Val(node1.InnerText)
                                        Case "CmpDistIncm"
                                            sprBBS_Sheet1.Cells(3, i + 4).Value = Val(node1.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            ' Fills rows 4 to 7 by child position in the same way
                                            ' as the DDT import, so the order of elements in the
                                            ' document sets the row.
                                            sprBBS_Sheet1.Cells(4, i + 4).Value = Val(node1.ChildNodes(0).InnerText)
                                            sprBBS_Sheet1.Cells(5, i + 4).Value = Val(node1.ChildNodes(1).InnerText)
                                            sprBBS_Sheet1.Cells(6, i + 4).Value = Val(node1.ChildNodes(2).InnerText)
                                            sprBBS_Sheet1.Cells(7, i + 4).Value = Val(node1.ChildNodes(3).InnerText)
                                        Case "IntPayUs115QB"
                                            sprBBS_Sheet1.Cells(8, i + 4).Value = Val(node1.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprBBS_Sheet1.Cells(9, i + 4).Value = Val(node1.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            ' The detail counter runs across all BBS children, so
                                            ' details from different columns are stacked one after
                                            ' another in a single list.
                                            iDetailRow += 1
                                            If iDetailRow > sprBBSDetail_Sheet1.RowCount Then
                                                sprBBSDetail_Sheet1.RowCount += 1
                                            End If
                                            ' Column 0 holds i + 1, the position among
                                            ' ScheduleBBS's children that matches grid column i +
                                            ' 4.
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 0).Text = (i + 1).ToString
                                            If IsDate(node1.ChildNodes(0).InnerText) Then
                                                sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 1).Text = CDate(node1.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 2).Text = node1.ChildNodes(1).ChildNodes(0).InnerText
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 3).Text = node1.ChildNodes(1).ChildNodes(1).InnerText
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 4).Text = node1.ChildNodes(2).InnerText
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 5).Text = node1.ChildNodes(3).InnerText
                                            sprBBSDetail_Sheet1.Cells(iDetailRow - 1, 6).Text = node1.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            sprBBS_Sheet1.Cells(10, i + 4).Value = Val(node1.InnerText)
                                        ' Matches NetBBSPayableOrRefund rather than the DDT name,
                                        ' but it still writes to row 11.
                                        Case "NetBBSPayableOrRefund"
                                            sprBBS_Sheet1.Cells(11, i + 4).Value = Val(node1.InnerText)
                                    End Select
                                End If
                            Next
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills sprAdvanceTax_Sheet1 with one row per child of the first ScheduleIT element, putting
    ''' payment type, BSR code, date, challan serial and amount in columns 0 to 4.
    ''' </summary>
    Private Sub ImportScheduleIT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim node As XmlNode
        Dim node1 As XmlNode

        Dim ndParentofBalheet As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If ndParentofBalheet Is Nothing Then
            Exit Sub
        End If
        If ndParentofBalheet.HasChildNodes Then
            If ndParentofBalheet.ChildNodes.Count > 3 Then
                ' RowCount is set to the child count only when there are more than three children,
                ' and this can shrink a larger sheet; with three or fewer children the existing
                ' rows stay, so leftover rows keep old data.
                sprAdvanceTax_Sheet1.RowCount = ndParentofBalheet.ChildNodes.Count
            End If
            ' Child i writes straight to row i, so a child not named TaxPayment leaves its row
            ' blank and the rows after it keep their positions.
            For i As Integer = 0 To ndParentofBalheet.ChildNodes.Count - 1
                node = ndParentofBalheet.ChildNodes(i)
                If node IsNot Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(j)
                                    If node1 IsNot Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "PaymentType"
                                                ' The text fields are copied as they are; only Amt
                                                ' goes through Val.
                                                sprAdvanceTax_Sheet1.Cells(i, 0).Text = node1.InnerText
                                            Case "BSRCode"
                                                sprAdvanceTax_Sheet1.Cells(i, 1).Text = node1.InnerText
                                            Case "DateDep"
                                                If IsDate(node1.InnerText) Then
                                                    ' The date is reformatted as dd/MM/yyyy only when
                                                    ' IsDate accepts it under the current culture.
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = CDate(node1.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "SrlNoOfChaln"
                                                sprAdvanceTax_Sheet1.Cells(i, 3).Text = node1.InnerText
                                            Case "Amt"
                                                sprAdvanceTax_Sheet1.Cells(i, 4).Value = Val(node1.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills rows 0 to 5 of column 2 in sprSch80IA_Sheet1 from the first Schedule80_IA element,
    ''' matched by child name, so the order of children does not matter.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim TotalRawh As Integer = 1
        Dim node As XmlNode
        Dim ndParentofBalheet As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)
        If ndParentofBalheet Is Nothing Then
            Exit Sub
        End If
        If ndParentofBalheet.HasChildNodes Then
            For i As Integer = 0 To ndParentofBalheet.ChildNodes.Count - 1
                node = ndParentofBalheet.ChildNodes(i)
                If node IsNot Nothing Then

                    Select Case node.Name.Replace(strVar, "")
                        Case "DeductUs80_IA_4_i"
                            ' Each deduction element holds its amount as the first sub-element of
                            ' its second child; the layout is taken by position, and an element
                            ' without it raises an error that is skipped.
                            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)

                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "TotSchedule80_IA"
                            ' The total is read from the document's own value and is not added up
                            ' from rows 0 to 4.
                            sprSch80IA_Sheet1.Cells(5, 2).Value = Val(node.InnerText)
                        ' This name is matched but does nothing, so it writes no cell.
                        Case "Sch80SectionCode"
                    End Select
                End If

            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills rows 0 to 12 of column 2 in sprSch80IB_Sheet1 from the first Schedule80_IB element;
    ''' each of the thirteen names has a fixed row, and no total row is written.
    ''' </summary>
    Private Sub ImportSchedule80_IB(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim TotalRawh As Integer = 1
        Dim node As XmlNode
        Dim ndParentofBalheet As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IB", nsmgr)
        If ndParentofBalheet Is Nothing Then
            Exit Sub
        End If
        If ndParentofBalheet.HasChildNodes Then
            For i As Integer = 0 To ndParentofBalheet.ChildNodes.Count - 1
                node = ndParentofBalheet.ChildNodes(i)
                If node IsNot Nothing Then

                    Select Case node.Name.Replace(strVar, "")
                        Case "DeductJKLocUs80_IB_4_Und"
                            ' The amount is the first sub-element of the second child, the same
                            ' layout the 80-IA import reads.
                            sprSch80IB_Sheet1.Cells(0, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)

                        Case "DeductBackStatesUs80_IB_4_Und"
                            sprSch80IB_Sheet1.Cells(1, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductBackDisttUs80_IB_5_Und"
                            sprSch80IB_Sheet1.Cells(2, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMultiplexUs80_IB_7A_Und"
                            sprSch80IB_Sheet1.Cells(3, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductConvCentUs80_IB_7B_Und"
                            sprSch80IB_Sheet1.Cells(4, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductCmpnyCarryUs80_IB_8A_Und"
                            sprSch80IB_Sheet1.Cells(5, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductMinOilUs80_IB_9_Und"
                            sprSch80IB_Sheet1.Cells(6, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHousUs80_IB_10_Und"
                            sprSch80IB_Sheet1.Cells(7, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductColdChainUs80_IB_11_Und"
                            sprSch80IB_Sheet1.Cells(8, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        ' The two 11A names go to separate rows 9 and 10, even though they share a
                        ' section number.
                        Case "DeductFruitVegUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(9, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductFoodGrainUs80_IB_11A_Und"
                            sprSch80IB_Sheet1.Cells(10, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductRurHospUs80_IB_11B_Und"
                            sprSch80IB_Sheet1.Cells(11, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductHospAnyAreaUs80IB_11C_Und"
                            sprSch80IB_Sheet1.Cells(12, 2).Value = Val(node.ChildNodes(1).ChildNodes(0).InnerText)
                        ' Matched with no action, so this element writes nothing and other
                        ' unmatched names are ignored in the same way.
                        Case "Sch80SectionCode"

                    End Select
                End If

            Next
        End If
    End Sub
End Class
