' Reads several return schedules out of a parsed XML document and copies their values into this
' form's combo boxes and spreadsheet sheets. Each sub locates one schedule element anywhere in the
' document by its prefixed name, walks its children, and matches each child by its name with
' strVar removed. It then writes the child's text to a fixed cell or to a column chosen by the
' child's position. Numbers pass through Val, so non-numeric text becomes 0, and dates are
' rewritten as dd/MM/yyyy. The DDT, BBS and IT importers resize their sheets before filling them,
' and every sub runs under On Error Resume Next.
Imports System.Xml
Partial Public Class frmITR6
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the three Yes/No combos and column 4 of SheetView7 from the ScheduleMAT element. Only
    ''' the first match in document order is read, because SelectSingleNode returns one node. Cells
    ''' whose element is absent keep whatever value they already held.
    ''' </summary>
    Private Sub ImportScheduleMAT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A failing statement is skipped and execution goes on with the next one. A missing child
        ' node therefore leaves just that one cell unchanged instead of stopping the import. If
        ' the prefix in strVar is not declared in nsmgr, SelectSingleNode throws, tmpNode stays
        ' Nothing and the sub exits on the next line.
        On Error Resume Next
        Dim tmpNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleMAT", nsmgr)
        If tmpNode Is Nothing Then Exit Sub
        Dim tmpNodes As XmlNode
        Dim i As Integer
        For i = 0 To tmpNode.ChildNodes.Count - 1
            tmpNodes = tmpNode.ChildNodes.Item(i)
            If tmpNodes IsNot Nothing Then
                ' Removing strVar from the qualified name lets the case labels use the bare
                ' element names, so the same labels work whatever prefix the caller passes.
                Select Case tmpNodes.Name.Replace(strVar, "")
                    Case "PLAcntPrepSchedVICompAct"
                        ' Only the exact text "1" gives "Yes". Any other text, including "0", an
                        ' empty string or "true", gives "No".
                        If tmpNodes.InnerText = "1" Then
                            cboPLAcntPrepSchedVICompAct.Text = "Yes"
                        Else
                            cboPLAcntPrepSchedVICompAct.Text = "No"
                        End If
                    Case "PLAcctFlg"
                        If tmpNodes.InnerText = "1" Then
                            cboPLAcctFlg.Text = "Yes"
                        Else
                            cboPLAcctFlg.Text = "No"
                        End If
                    Case "PLAcntPrepAsperAGM"
                        If tmpNodes.InnerText = "1" Then
                            cboPLAcntPrepAsperAGM.Text = "Yes"
                        Else
                            cboPLAcntPrepAsperAGM.Text = "No"
                        End If
                    Case "ProfAfterTaxPLAcnt"
                        ' Val reads the leading numeric part of the text and returns 0 when there
                        ' is none. For example, "1500" gives 1500, "12abc" gives 12 and "" gives
                        ' 0.
                        SheetView7.Cells(0, 4).Value = Val(tmpNodes.ChildNodes(0).InnerText)
                    ' Values are mapped by child position, not by child name. The eight children
                    ' go to rows 2 through 9 in the order they appear, so a reordered or missing
                    ' child shifts values into the wrong rows or leaves rows unchanged.
                    Case "Additions"
                        SheetView7.Cells(2, 4).Value = Val(tmpNodes.ChildNodes(0).InnerText)
                        SheetView7.Cells(3, 4).Value = Val(tmpNodes.ChildNodes(1).InnerText)
                        SheetView7.Cells(4, 4).Value = Val(tmpNodes.ChildNodes(2).InnerText)
                        SheetView7.Cells(5, 4).Value = Val(tmpNodes.ChildNodes(3).InnerText)
                        SheetView7.Cells(6, 4).Value = Val(tmpNodes.ChildNodes(4).InnerText)
                        SheetView7.Cells(7, 4).Value = Val(tmpNodes.ChildNodes(5).InnerText)
                        SheetView7.Cells(8, 4).Value = Val(tmpNodes.ChildNodes(6).InnerText)
                        SheetView7.Cells(9, 4).Value = Val(tmpNodes.ChildNodes(7).InnerText)
                    ' The seven deduction children go to rows 12 through 18, again strictly by
                    ' position. Rows 10 and 11 are not written by this import.
                    Case "Deducts"
                        SheetView7.Cells(12, 4).Value = Val(tmpNodes.ChildNodes(0).InnerText)
                        SheetView7.Cells(13, 4).Value = Val(tmpNodes.ChildNodes(1).InnerText)
                        SheetView7.Cells(14, 4).Value = Val(tmpNodes.ChildNodes(2).InnerText)
                        SheetView7.Cells(15, 4).Value = Val(tmpNodes.ChildNodes(3).InnerText)
                        SheetView7.Cells(16, 4).Value = Val(tmpNodes.ChildNodes(4).InnerText)
                        SheetView7.Cells(17, 4).Value = Val(tmpNodes.ChildNodes(5).InnerText)
                        SheetView7.Cells(18, 4).Value = Val(tmpNodes.ChildNodes(6).InnerText)
                    ' These two values are the direct text of their own elements, unlike the
                    ' earlier cases, which read nested children.
                    Case "BookProfUs115JB"
                        SheetView7.Cells(19, 4).Value = Val(tmpNodes.InnerText)
                    Case "TaxPayableUs115JB"
                        SheetView7.Cells(20, 4).Value = Val(tmpNodes.InnerText)
                End Select
            End If
        Next i
    End Sub
    ''' <summary>
    ''' Fills one column of sprDDT_Sheet1 for each child of ScheduleDDT, and adds one row to
    ''' sprDDTDetails_Sheet1 for each TaxPaymentOnDDTndBBS element found inside any DDT entry.
    ''' </summary>
    Private Sub ImportDDT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' RowNo is shared across all DDT entries, so payment rows from every entry are appended
        ' one after another in a single details list.
        Dim RowNo As Integer = 0
        Dim tmpNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDDT", nsmgr)
        If tmpNode Is Nothing Then Exit Sub
        Dim tmpNodes As XmlNode
        If tmpNode.HasChildNodes Then
            Dim tmpNodeChild As XmlNode
            ' DDTAdvanceNext is called Count − 3 times. With 5 children, j runs from 6 to 7,
            ' giving two calls; with 4 children there is one call; with 3 or fewer there are none.
            If tmpNode.ChildNodes.Count > 3 Then
                For j As Integer = 6 To tmpNode.ChildNodes.Count + 2
                    DDTAdvanceNext()
                Next
            End If
            ' The target column is i + 4, where i counts every child of ScheduleDDT. The first
            ' child fills column 4 and the third fills column 6, and a non-DDT child still uses up
            ' a column number.
            For i As Integer = 0 To tmpNode.ChildNodes.Count - 1
                tmpNodes = tmpNode.ChildNodes.Item(i)
                If tmpNodes IsNot Nothing Then
                    Select Case tmpNodes.Name.Replace(strVar, "")
                        Case "DDT"
                            For k As Integer = 0 To tmpNodes.ChildNodes.Count - 1
                                tmpNodeChild = tmpNodes.ChildNodes.Item(k)
                                If tmpNodeChild IsNot Nothing Then
                                    Select Case tmpNodeChild.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            ' IsDate and CDate follow the current culture. A value
                                            ' that does not parse leaves the cell untouched; for
                                            ' example, "2019-03-31" is written as "31/03/2019".
                                            If IsDate(tmpNodeChild.InnerText) Then
                                                sprDDT_Sheet1.Cells(0, i + 4).Text = CDate(tmpNodeChild.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                        Case "RateDividPrevYr"
                                            sprDDT_Sheet1.Cells(1, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "AmtAnyDividDeclarOrPaid"
                                            sprDDT_Sheet1.Cells(2, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "AmtRednAsPer115O1A"
                                            sprDDT_Sheet1.Cells(3, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            ' The four parts of the tax payable are taken by
                                            ' position into rows 4 through 7 of the same column.
                                            sprDDT_Sheet1.Cells(4, i + 4).Value = Val(tmpNodeChild.ChildNodes(0).InnerText)
                                            sprDDT_Sheet1.Cells(5, i + 4).Value = Val(tmpNodeChild.ChildNodes(1).InnerText)
                                            sprDDT_Sheet1.Cells(6, i + 4).Value = Val(tmpNodeChild.ChildNodes(2).InnerText)
                                            sprDDT_Sheet1.Cells(7, i + 4).Value = Val(tmpNodeChild.ChildNodes(3).InnerText)
                                        Case "IntPayUs115P"
                                            sprDDT_Sheet1.Cells(8, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprDDT_Sheet1.Cells(9, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            RowNo = RowNo + 1
                                            ' The details sheet grows by one row only when RowNo
                                            ' goes past its current row count. Rows that already
                                            ' exist beyond the imported payments are not cleared.
                                            If RowNo > sprDDTDetails_Sheet1.RowCount Then
                                                sprDDTDetails_Sheet1.RowCount += 1
                                            End If
                                            ' Column 0 holds the 1-based position of the parent
                                            ' DDT element among ScheduleDDT's children, which ties
                                            ' each payment row back to its entry.
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 0).Text = (i + 1).ToString
                                            If IsDate(tmpNodeChild.ChildNodes(0).InnerText) Then
                                                sprDDTDetails_Sheet1.Cells(RowNo - 1, 1).Text = CDate(tmpNodeChild.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            ' The second child of the payment holds two nested
                                            ' values, which go to columns 2 and 3. These are
                                            ' copied as raw text without Val, so no numeric
                                            ' conversion takes place.
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 2).Text = tmpNodeChild.ChildNodes(1).ChildNodes(0).InnerText
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 3).Text = tmpNodeChild.ChildNodes(1).ChildNodes(1).InnerText
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 4).Text = tmpNodeChild.ChildNodes(2).InnerText
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 5).Text = tmpNodeChild.ChildNodes(3).InnerText
                                            sprDDTDetails_Sheet1.Cells(RowNo - 1, 6).Text = tmpNodeChild.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            sprDDT_Sheet1.Cells(10, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "NetDDTPayableOrRefund"
                                            sprDDT_Sheet1.Cells(11, i + 4).Value = Val(tmpNodeChild.InnerText)
                                    End Select
                                End If
                            Next k
                    End Select
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Mirrors ImportDDT for ScheduleBBS: sprBBS_Sheet1 gets one column per child and
    ''' sprBBSDetail_Sheet1 gets one row per TaxPaymentOnDDTndBBS element. Only the field names read
    ''' into rows 1–3, 8 and 11 differ.
    ''' </summary>
    Private Sub ImportBBS(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim RowNo As Integer = 0
        Dim tmpNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBBS", nsmgr)
        If tmpNode Is Nothing Then Exit Sub
        Dim tmpNodes As XmlNode
        If tmpNode.HasChildNodes Then
            Dim tmpNodeChild As XmlNode
            ' As in ImportDDT, BBSAdvanceNext runs Count − 3 times when there are more than three
            ' children. For example, 6 children give three calls.
            If tmpNode.ChildNodes.Count > 3 Then
                For j As Integer = 6 To tmpNode.ChildNodes.Count + 2
                    BBSAdvanceNext()
                Next
            End If
            ' The BBS column is i + 4, with i counting every child of ScheduleBBS.
            For i As Integer = 0 To tmpNode.ChildNodes.Count - 1
                tmpNodes = tmpNode.ChildNodes.Item(i)
                If tmpNodes IsNot Nothing Then
                    Select Case tmpNodes.Name.Replace(strVar, "")
                        Case "BBS"
                            For k As Integer = 0 To tmpNodes.ChildNodes.Count - 1
                                tmpNodeChild = tmpNodes.ChildNodes.Item(k)
                                If tmpNodeChild IsNot Nothing Then
                                    Select Case tmpNodeChild.Name.Replace(strVar, "")
                                        Case "DateOfDeclareDividProfDomesComp"
                                            If IsDate(tmpNodeChild.InnerText) Then
                                                sprBBS_Sheet1.Cells(0, i + 4).Text = CDate(tmpNodeChild.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                        Case "CmpBuyBckShrAmt"
                                            sprBBS_Sheet1.Cells(1, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "CmpRecShrAmt"
                                            sprBBS_Sheet1.Cells(2, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "CmpDistIncm"
                                            sprBBS_Sheet1.Cells(3, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "TaxPayOnDividDeclarOrPaid"
                                            sprBBS_Sheet1.Cells(4, i + 4).Value = Val(tmpNodeChild.ChildNodes(0).InnerText)
                                            sprBBS_Sheet1.Cells(5, i + 4).Value = Val(tmpNodeChild.ChildNodes(1).InnerText)
                                            sprBBS_Sheet1.Cells(6, i + 4).Value = Val(tmpNodeChild.ChildNodes(2).InnerText)
                                            sprBBS_Sheet1.Cells(7, i + 4).Value = Val(tmpNodeChild.ChildNodes(3).InnerText)
                                        Case "IntPayUs115QB"
                                            sprBBS_Sheet1.Cells(8, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "AddLITPlusIntrestPayable"
                                            sprBBS_Sheet1.Cells(9, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "TaxPaymentOnDDTndBBS"
                                            ' The details rows from every BBS entry are numbered
                                            ' together through the shared RowNo. They are appended
                                            ' in document order, and the sheet grows only when it
                                            ' runs out of rows.
                                            RowNo = RowNo + 1
                                            If RowNo > sprBBSDetail_Sheet1.RowCount Then
                                                sprBBSDetail_Sheet1.RowCount += 1
                                            End If
                                            ' Column 0 holds the 1-based position of the parent
                                            ' BBS element, and the other columns copy the date and
                                            ' the nested text fields the same way as the DDT
                                            ' details.
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 0).Text = (i + 1).ToString
                                            If IsDate(tmpNodeChild.ChildNodes(0).InnerText) Then
                                                sprBBSDetail_Sheet1.Cells(RowNo - 1, 1).Text = CDate(tmpNodeChild.ChildNodes(0).InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 2).Text = tmpNodeChild.ChildNodes(1).ChildNodes(0).InnerText
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 3).Text = tmpNodeChild.ChildNodes(1).ChildNodes(1).InnerText
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 4).Text = tmpNodeChild.ChildNodes(2).InnerText
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 5).Text = tmpNodeChild.ChildNodes(3).InnerText
                                            sprBBSDetail_Sheet1.Cells(RowNo - 1, 6).Text = tmpNodeChild.ChildNodes(4).InnerText
                                        Case "TaxAndInterestPaid"
                                            sprBBS_Sheet1.Cells(10, i + 4).Value = Val(tmpNodeChild.InnerText)
                                        Case "NetBBSPayableOrRefund"
                                            sprBBS_Sheet1.Cells(11, i + 4).Value = Val(tmpNodeChild.InnerText)
                                    End Select
                                End If
                            Next k
                    End Select
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Fills sprAdvanceTax_Sheet1 with one row for each TaxPayment child of ScheduleIT. The row
    ''' index equals the child's position, so any non-TaxPayment child leaves a gap row.
    ''' </summary>
    Private Sub ImportScheduleIT(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim tmpNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleIT", nsmgr)
        If tmpNode Is Nothing Then Exit Sub
        Dim tmpNodes As XmlNode
        If tmpNode.HasChildNodes Then
            ' With more than three children, the sheet is sized to exactly the child count; for
            ' example, 5 children give rows 0 to 4. With three or fewer children, the existing row
            ' count is kept.
            If tmpNode.ChildNodes.Count > 3 Then
                sprAdvanceTax_Sheet1.RowCount = tmpNode.ChildNodes.Count
            End If
            For i As Integer = 0 To tmpNode.ChildNodes.Count - 1
                tmpNodes = tmpNode.ChildNodes.Item(i)
                If tmpNodes IsNot Nothing Then
                    Select Case tmpNodes.Name.Replace(strVar, "")
                        Case "TaxPayment"
                            If tmpNodes.HasChildNodes Then
                                Dim tmpNodeChild As XmlNode
                                ' Fields are matched by name, not position, so their order inside
                                ' TaxPayment does not matter and an absent field leaves its cell
                                ' as it was.
                                For j As Integer = 0 To tmpNodes.ChildNodes.Count - 1
                                    tmpNodeChild = tmpNodes.ChildNodes.Item(j)
                                    If tmpNodeChild IsNot Nothing Then
                                        Select Case tmpNodeChild.Name.Replace(strVar, "")
                                            Case "PaymentType"
                                                ' The payment type, BSR code and challan serial are
                                                ' copied as text, so leading zeros in codes survive.
                                                sprAdvanceTax_Sheet1.Cells(i, 0).Text = tmpNodeChild.InnerText
                                            Case "BSRCode"
                                                sprAdvanceTax_Sheet1.Cells(i, 1).Text = tmpNodeChild.InnerText
                                            Case "DateDep"
                                                If IsDate(tmpNodeChild.InnerText) Then
                                                    sprAdvanceTax_Sheet1.Cells(i, 2).Text = CDate(tmpNodeChild.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "SrlNoOfChaln"
                                                sprAdvanceTax_Sheet1.Cells(i, 3).Text = tmpNodeChild.InnerText
                                            Case "Amt"
                                                ' Only the amount column is stored numerically
                                                ' through Val, so non-numeric text becomes 0.
                                                sprAdvanceTax_Sheet1.Cells(i, 4).Value = Val(tmpNodeChild.InnerText)
                                        End Select
                                    End If
                                Next j
                            End If
                    End Select
                End If
            Next i
        End If
    End Sub
    ''' <summary>
    ''' Fills column 2 of sprSch80IA_Sheet1 from the Schedule80_IA element: rows 0 to 4 for the five
    ''' deduction clauses and row 5 for the total.
    ''' </summary>
    Private Sub ImportSchedule80_IA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim j As Integer = 1
        Dim tmpNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IA", nsmgr)
        If tmpNode Is Nothing Then Exit Sub
        Dim tmpNodes As XmlNode
        If tmpNode.HasChildNodes Then
            For i As Integer = 0 To tmpNode.ChildNodes.Count - 1
                tmpNodes = tmpNode.ChildNodes.Item(i)
                If tmpNodes IsNot Nothing Then
                    Select Case tmpNodes.Name.Replace(strVar, "")
                        ' The section code is matched and deliberately ignored, so it writes
                        ' nothing.
                        Case "Sch80SectionCode"
                        Case "DeductUs80_IA_4_i"
                            ' Each deduction element's value is read from the first child of its
                            ' second child. If that nesting is absent, the statement fails and is
                            ' skipped under On Error Resume Next, so the cell keeps its previous
                            ' value.
                            sprSch80IA_Sheet1.Cells(0, 2).Value = CDbl(Val(tmpNodes.ChildNodes(1).ChildNodes(0).InnerText))
                        Case "DeductUs80_IA_4_ii"
                            sprSch80IA_Sheet1.Cells(1, 2).Value = CDbl(Val(tmpNodes.ChildNodes(1).ChildNodes(0).InnerText))
                        Case "DeductUs80_IA_4_iii"
                            sprSch80IA_Sheet1.Cells(2, 2).Value = CDbl(Val(tmpNodes.ChildNodes(1).ChildNodes(0).InnerText))
                        Case "DeductUs80_IA_4_iv"
                            sprSch80IA_Sheet1.Cells(3, 2).Value = CDbl(Val(tmpNodes.ChildNodes(1).ChildNodes(0).InnerText))
                        Case "DeductUs80_IA_4_v"
                            sprSch80IA_Sheet1.Cells(4, 2).Value = CDbl(Val(tmpNodes.ChildNodes(1).ChildNodes(0).InnerText))
                        ' The total is read from the element's own text, not from a nested child,
                        ' and it is not recomputed from rows 0 to 4.
                        Case "TotSchedule80_IA"
                            sprSch80IA_Sheet1.Cells(5, 2).Value = CDbl(Val(tmpNodes.InnerText))
                    End Select
                End If
            Next i
        End If
    End Sub
End Class
