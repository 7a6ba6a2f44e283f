' Fills the form's spreadsheet grids from an XML document by finding one schedule element per
' routine, walking its children by position and writing their values into fixed rows and columns.
' Each XPath is built from the strVar prefix plus a fixed element name. Before any name is
' compared, strVar is removed from it, so the cases list bare names. The DDT and BBS routines call
' their AdvanceNext helpers once for each child past the third before writing to column i + 4, and
' the tax-payment routine resizes its grid first. Every routine runs under On Error Resume Next,
' so a missing or malformed element drops only the statement that failed.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads each DDT child of the ScheduleDDT element into one column of sprDDT_Sheet1 and appends
    ''' every TaxPaymentOnDDTndBBS entry as its own row of sprDDTDetails_Sheet1. If the lookup fails
    ''' or finds nothing, both sheets are left untouched.
    ''' </summary>
    Private Sub ImportDDT(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' A runtime error, such as reading InnerText from a child index the node lacks, skips only
        ' that statement, so a partial DDT block still loads the fields it has.
        On Error Resume Next
        ' Running count of payment entries across all DDT children and the 1-based row number in
        ' the details sheet, so entries from successive DDT blocks stack below one another.
        Dim intDDTRow As Integer

        intDDTRow = 0

        Dim rootBody As Xml.XmlNode
        ' The leading // searches the whole document, so the first ScheduleDDT element at any
        ' depth is used.
        rootBody = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDDT", nsmgr)

        If rootBody Is Nothing Then Exit Sub

        Dim childBody As XmlNode
        Dim childBodyNode As XmlNode

        If rootBody.HasChildNodes Then
            If rootBody.ChildNodes.Count > 3 Then

                ' The loop runs from 6 to Count + 2, which is Count - 3 iterations. With 5
                ' children it runs for 6 and 7, making two calls; with 3 or fewer children the
                ' helper is not called.
                For i As Integer = 6 To rootBody.ChildNodes.Count + 2
                    Call DDTAdvanceNext()
                Next

            End If

            ' The child's position i, not a count of DDT elements, picks the target column i + 4.
            ' The first child lands in column 4, and a non-DDT child still uses up a column index.
            For i As Integer = 0 To rootBody.ChildNodes.Count - 1
                childBody = rootBody.ChildNodes(i)
                If Not childBody Is Nothing Then
                    Select Case childBody.Name.Replace(strVar, "")
                        Case "DDT"
                            ' Single-value fields inside a DDT block are matched by name, so their
                            ' order in the XML does not matter.
                            For j As Integer = 0 To childBody.ChildNodes.Count - 1
                                childBodyNode = childBody.ChildNodes(j)

                                If Not childBodyNode Is Nothing Then

                                    Select Case childBodyNode.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            ' Only text that IsDate accepts is converted and
                                            ' rewritten as day/month/year; otherwise the cell
                                            ' keeps what it held.
                                            If IsDate(childBodyNode.InnerText) Then
                                                sprDDT_Sheet1.Cells(0, i + 4).Text = CDate(childBodyNode.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                        Case "RateDividPrevYr"
                                            ' Val takes the leading numeric part of the text and
                                            ' gives 0 for empty or non-numeric text, so a blank
                                            ' element writes 0 rather than leaving the cell
                                            ' unchanged.
                                            sprDDT_Sheet1.Cells(1, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "AmtAnyDividDeclarOrPaid"
                                            sprDDT_Sheet1.Cells(2, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "AmtRednAsPer115O1A"
                                            sprDDT_Sheet1.Cells(3, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            ' The four sub-elements are taken by position, not by
                                            ' name, so their order in the XML decides which of
                                            ' rows 4 to 7 each value goes to.
                                            sprDDT_Sheet1.Cells(4, i + 4).Value = Val(childBodyNode.ChildNodes(0).InnerText)
                                            sprDDT_Sheet1.Cells(5, i + 4).Value = Val(childBodyNode.ChildNodes(1).InnerText)
                                            sprDDT_Sheet1.Cells(6, i + 4).Value = Val(childBodyNode.ChildNodes(2).InnerText)

                                            sprDDT_Sheet1.Cells(7, i + 4).Value = Val(childBodyNode.ChildNodes(3).InnerText)
                                        Case "IntPayUs115P"
                                            sprDDT_Sheet1.Cells(8, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprDDT_Sheet1.Cells(9, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            ' The row count grows by one only when the counter
                                            ' passes the current RowCount, so existing rows are
                                            ' reused first. With RowCount 2, the first two entries
                                            ' fill rows 0 and 1 and the third raises RowCount to
                                            ' 3.
                                            intDDTRow = intDDTRow + 1
                                            If intDDTRow > sprDDTDetails_Sheet1.RowCount Then
                                                sprDDTDetails_Sheet1.RowCount += 1
                                            End If
                                            ' Holds the 1-based position of the owning DDT child,
                                            ' which ties the detail row to column i + 4 of the
                                            ' summary sheet.
                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 0).Text = (i + 1).ToString
                                            If IsDate(childBodyNode.ChildNodes(0).InnerText) Then
                                                sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 1).Text = CDate(childBodyNode.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            ' The second sub-element is a pair whose two children
                                            ' fill columns 2 and 3. Sub-elements 3 to 5 then fill
                                            ' columns 4 to 6 as plain text, without numeric
                                            ' conversion.
                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 2).Text = childBodyNode.ChildNodes(1).ChildNodes(0).InnerText
                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 3).Text = childBodyNode.ChildNodes(1).ChildNodes(1).InnerText

                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 4).Text = childBodyNode.ChildNodes(2).InnerText
                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 5).Text = childBodyNode.ChildNodes(3).InnerText
                                            sprDDTDetails_Sheet1.Cells(intDDTRow - 1, 6).Text = childBodyNode.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            sprDDT_Sheet1.Cells(10, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "NetDDTPayableOrRefund"
                                            sprDDT_Sheet1.Cells(11, i + 4).Value = Val(childBodyNode.InnerText)
                                    End Select

                                End If
                            Next
                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Follows the same steps as ImportDDT for the ScheduleBBS element, writing to sprBBS_Sheet1
    ''' and sprBBSDetail_Sheet1 and calling BBSAdvanceNext. Only the element names for rows 1 to 3,
    ''' 8 and 11 differ.
    ''' </summary>
    Private Sub ImportBBS(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next
        ' Kept separately from the DDT counter, so each call starts filling the BBS detail sheet
        ' from row 0.
        Dim intBBSRow As Integer

        intBBSRow = 0

        Dim rootBody As Xml.XmlNode
        rootBody = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBBS", nsmgr)


        If rootBody Is Nothing Then Exit Sub

        Dim childBody As XmlNode
        Dim childBodyNode As XmlNode

        If rootBody.HasChildNodes Then

            If rootBody.ChildNodes.Count > 3 Then

                ' Makes Count - 3 calls; for example, 4 children give a single call, for i = 6.
                For i As Integer = 6 To rootBody.ChildNodes.Count + 2
                    Call BBSAdvanceNext()
                Next

            End If

            For i As Integer = 0 To rootBody.ChildNodes.Count - 1
                childBody = rootBody.ChildNodes(i)
                If Not childBody Is Nothing Then
                    Select Case childBody.Name.Replace(strVar, "")
                        Case "BBS"

                            For j As Integer = 0 To childBody.ChildNodes.Count - 1
                                childBodyNode = childBody.ChildNodes(j)
                                If Not childBodyNode Is Nothing Then

                                    Select Case childBodyNode.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            If IsDate(childBodyNode.InnerText) Then
                                                sprBBS_Sheet1.Cells(0, i + 4).Text = CDate(childBodyNode.InnerText).ToString("dd/MM/yyyy")
                                            End If

                                        Case "CmpBuyBckShrAmt"
                                            sprBBS_Sheet1.Cells(1, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "CmpRecShrAmt"
                                            sprBBS_Sheet1.Cells(2, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "CmpDistIncm"
                                            sprBBS_Sheet1.Cells(3, i + 4).Value = Val(childBodyNode.InnerText)
                                        ' Uses the same element name and rows 4 to 7 as the DDT
                                        ' schedule, and again takes the sub-elements by position.
                                        Case "TaxPayOnDividDeclarOrPaid"

                                            sprBBS_Sheet1.Cells(4, i + 4).Value = Val(childBodyNode.ChildNodes(0).InnerText)
                                            sprBBS_Sheet1.Cells(5, i + 4).Value = Val(childBodyNode.ChildNodes(1).InnerText)
                                            sprBBS_Sheet1.Cells(6, i + 4).Value = Val(childBodyNode.ChildNodes(2).InnerText)

                                            sprBBS_Sheet1.Cells(7, i + 4).Value = Val(childBodyNode.ChildNodes(3).InnerText)
                                        Case "IntPayUs115QB"
                                            sprBBS_Sheet1.Cells(8, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprBBS_Sheet1.Cells(9, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            ' Reuses existing rows before adding one, as in
                                            ' ImportDDT. Column 0 gets i + 1 so each row points
                                            ' back to its summary column.
                                            intBBSRow = intBBSRow + 1
                                            If intBBSRow > sprBBSDetail_Sheet1.RowCount Then
                                                sprBBSDetail_Sheet1.RowCount += 1
                                            End If
                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 0).Text = (i + 1).ToString
                                            If IsDate(childBodyNode.ChildNodes(0).InnerText) Then
                                                sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 1).Text = CDate(childBodyNode.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If

                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 2).Text = childBodyNode.ChildNodes(1).ChildNodes(0).InnerText
                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 3).Text = childBodyNode.ChildNodes(1).ChildNodes(1).InnerText

                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 4).Text = childBodyNode.ChildNodes(2).InnerText
                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 5).Text = childBodyNode.ChildNodes(3).InnerText
                                            sprBBSDetail_Sheet1.Cells(intBBSRow - 1, 6).Text = childBodyNode.ChildNodes(4).InnerText

                                        Case "TaxAndInterestPaid"
                                            sprBBS_Sheet1.Cells(10, i + 4).Value = Val(childBodyNode.InnerText)
                                        Case "NetBBSPayableOrRefund"
                                            sprBBS_Sheet1.Cells(11, i + 4).Value = Val(childBodyNode.InnerText)
                                    End Select

                                End If
                            Next
                    End Select
                End If
            Next
        End If

    End Sub



    ''' <summary>
    ''' Writes each TaxPayment child of ScheduleIT as one row of sprAdvanceTax_Sheet1, with
    ''' PaymentType, BSRCode, DateDep, SrlNoOfChaln and Amt in columns 0 to 4.
    ''' </summary>
    Private Sub ImportScheduleIT(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next

        Dim rootBody As Xml.XmlNode
        rootBody = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)

        If rootBody Is Nothing Then Exit Sub

        Dim childBody As XmlNode
        Dim childBodyNode As XmlNode

        If rootBody.HasChildNodes Then

            ' The grid is resized only when there are more than three children; otherwise its
            ' existing row count is kept. With 7 children, RowCount becomes 7, which covers rows 0
            ' to 6.
            If rootBody.ChildNodes.Count > 3 Then
                sprAdvanceTax_Sheet1.RowCount = rootBody.ChildNodes.Count

            End If

            ' Row i is the child's position among all children, so a child that is not a
            ' TaxPayment leaves its row unwritten.
            For i As Integer = 0 To rootBody.ChildNodes.Count - 1
                childBody = rootBody.ChildNodes(i)
                If Not childBody Is Nothing Then
                    Select Case childBody.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If childBody.HasChildNodes Then

                                For j As Integer = 0 To childBody.ChildNodes.Count - 1
                                    childBodyNode = childBody.ChildNodes(j)
                                    If Not childBodyNode Is Nothing Then

                                        Select Case childBodyNode.Name.Replace(strVar, "")
                                            Case "PaymentType"
                                                sprAdvanceTax_Sheet1.Cells(i, 0).Text = childBodyNode.InnerText
                                            Case "BSRCode"
                                                sprAdvanceTax_Sheet1.Cells(i, 1).Text = childBodyNode.InnerText
                                            Case "DateDep"
                                                If IsDate(childBodyNode.InnerText) Then
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = CDate(childBodyNode.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "SrlNoOfChaln"
                                                sprAdvanceTax_Sheet1.Cells(i, 3).Text = childBodyNode.InnerText
                                            Case "Amt"
                                                ' Only the amount goes through Val; the other
                                                ' columns are copied as text.
                                                sprAdvanceTax_Sheet1.Cells(i, 4).Value = Val(childBodyNode.InnerText)
                                        End Select

                                    End If
                                Next

                            End If

                        ' Elements other than TaxPayment are ignored.
                        Case Else

                    End Select
                End If
            Next
        End If

    End Sub

    ''' <summary>
    ''' Copies the Schedule80_IA deductions into fixed rows 0 to 4 of sprSch80IA_Sheet1 and the
    ''' total into row 5. Unlike the other importers, it picks rows by element name, so the order of
    ''' children in the XML does not matter.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next
        Dim intCol As Integer

        intCol = 1

        Dim rootBody As Xml.XmlNode
        rootBody = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)

        If rootBody Is Nothing Then Exit Sub

        Dim childBody As XmlNode

        If rootBody.HasChildNodes Then

            For i As Integer = 0 To rootBody.ChildNodes.Count - 1
                childBody = rootBody.ChildNodes(i)
                If Not childBody Is Nothing Then
                    Select Case childBody.Name.Replace(strVar, "")
                        Case "DeductUs80_IA_4_i"
                            ' Column 2 takes the first grandchild of the second sub-element and
                            ' column 3 the first grandchild of the third, both through Val. If a
                            ' level is missing, the error is skipped and that cell keeps its
                            ' earlier value.
                            sprSch80IA_Sheet1.Cells(0, 2).Value = Val(childBody.ChildNodes(1).ChildNodes(0).InnerText)
                            sprSch80IA_Sheet1.Cells(0, 3).Value = Val(childBody.ChildNodes(2).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(1, 2).Value = Val(childBody.ChildNodes(1).ChildNodes(0).InnerText)
                            ' For this row and the next, column 3 reads the grandchild at index 2
                            ' of the third sub-element instead of the one at index 0.
                            sprSch80IA_Sheet1.Cells(1, 3).Value = Val(childBody.ChildNodes(2).ChildNodes(2).InnerText)
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(2, 2).Value = Val(childBody.ChildNodes(1).ChildNodes(0).InnerText)
                            sprSch80IA_Sheet1.Cells(2, 3).Value = Val(childBody.ChildNodes(2).ChildNodes(2).InnerText)
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(3, 2).Value = Val(childBody.ChildNodes(1).ChildNodes(0).InnerText)
                            sprSch80IA_Sheet1.Cells(3, 3).Value = Val(childBody.ChildNodes(2).ChildNodes(0).InnerText)
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(4, 2).Value = Val(childBody.ChildNodes(1).ChildNodes(0).InnerText)
                            sprSch80IA_Sheet1.Cells(4, 3).Value = Val(childBody.ChildNodes(2).ChildNodes(0).InnerText)
                        Case "TotSchedule80_IA"
                            ' The total comes from the element's own text and goes to column 2
                            ' only; nothing here writes column 3 of row 5.
                            sprSch80IA_Sheet1.Cells(5, 2).Value = Val(childBody.InnerText)
                        ' Matched but writes nothing, the same as any element not listed.
                        Case "Sch80SectionCode"

                    End Select
                End If
            Next
        End If

    End Sub

End Class
