' Loads the ScheduleCG element of the XML document already held in XmlDoc into this form's
' capital-gains controls. The element's direct children are matched by name with the strVar prefix
' removed. Short-term and long-term gains go to their own import methods, and the total goes to a
' text box. The deduction, current-year loss and accrual sections are copied cell by cell into
' three spreadsheet grids. Nothing is cleared first, so any cell or box the XML does not reach
' keeps its earlier contents.
Imports System.Xml

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no parameters and returns nothing. It depends on XmlDoc, nsmgr and strVar being set
    ''' before it is called, because all three are read but never assigned here.
    ''' </summary>
    Private Sub ImportScheduleCGFor23()
        ' Any runtime error skips only the failing statement, and execution continues with the
        ' next one. A malformed or short element, such as one with too few children or an
        ' unparseable date, therefore leaves some cells unset instead of stopping the import.
        On Error Resume Next
        Dim objXmlNode, objChildXmlNode As XmlNode
        ' Counts the DeducClaimDtls elements copied so far. It is compared with the grid's row
        ' count to decide when one more row must be added.
        Dim intChildCount As Integer = 0

        ' The "//" axis matches a ScheduleCG element at any depth, and only the first match in
        ' document order is used. nsmgr must resolve whatever prefix strVar carries, or no node is
        ' found.
        objXmlNode = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleCG", nsmgr)

        ' No ScheduleCG element means the form is left completely untouched.
        If objXmlNode Is Nothing Then Exit Sub

        If objXmlNode.HasChildNodes = True Then
            ' Walks only direct children. Any order is accepted, and if a name repeats, the later
            ' element overwrites the earlier values.
            For i = 0 To objXmlNode.ChildNodes.Count - 1
                objChildXmlNode = objXmlNode.ChildNodes(i)

                If Not objChildXmlNode Is Nothing Then
                    ' Replace strips every occurrence of strVar from the name, not just a leading
                    ' one. Children whose stripped name matches no case are ignored silently.
                    Select Case objChildXmlNode.Name.Replace(strVar, "")
                        Case "ShortTermCapGain"
                            ' No node is passed to this call. The short-term section is located by
                            ' that method, not taken from objChildXmlNode.
                            ImportShortTermCapGainFor23()
                        Case "LongTermCapGain"
                            ' Same as the short-term call: this node is not handed over.
                            ImportLongTermCapGain23()
                        Case "IncChargeableHeadCapGain"
                            ' Val reads only the leading numeric part of the text. For example,
                            ' "125000" gives 125000, while "" or "abc" gives 0, so the box shows 0
                            ' rather than blank.
                            txtTotalCG.Text = Val(objChildXmlNode.InnerText)
                        Case "DeducClaimInfo"
                            ' DeducClaimInfo mixes repeated detail rows with single TotDeductClaim
                            ' and DeductPAN elements. Each kind is handled by name inside one
                            ' loop.
                            If objChildXmlNode.HasChildNodes = True Then
                                For i1 = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objChildXmlNodeDeduc As XmlNode
                                    objChildXmlNodeDeduc = objChildXmlNode.ChildNodes(i1)
                                    If Not objChildXmlNodeDeduc Is Nothing Then
                                        Select Case objChildXmlNodeDeduc.Name.Replace(strVar, "")
                                            Case "DeducClaimDtls"
                                                ' Adds exactly one row when the grid is full. For
                                                ' example, with RowCount 2 and two details already
                                                ' copied, intChildCount is 2, so RowCount becomes 3
                                                ' before the third detail is written.
                                                If intChildCount >= sprCGDeduct_Sheet1.RowCount Then
                                                    sprCGDeduct_Sheet1.RowCount += 1
                                                End If
                                                ' The row index is i1, the element's position among
                                                ' all DeducClaimInfo children. It equals
                                                ' intChildCount only while every detail element
                                                ' comes before the total and PAN elements. Columns 0
                                                ' to 4 take children 0 to 4 by position, not by
                                                ' name.
                                                sprCGDeduct_Sheet1.Cells(i1, 0).Text = objChildXmlNodeDeduc.ChildNodes(0).InnerText
                                                sprCGDeduct_Sheet1.Cells(i1, 1).Text = objChildXmlNodeDeduc.ChildNodes(1).InnerText
                                                sprCGDeduct_Sheet1.Cells(i1, 2).Text = objChildXmlNodeDeduc.ChildNodes(2).InnerText
                                                ' An empty date leaves column 3 unchanged. Otherwise
                                                ' CDate parses the text under the current culture,
                                                ' and Format writes it day first. For example,
                                                ' "2023-04-15" becomes "15/04/2023".
                                                If objChildXmlNodeDeduc.ChildNodes(3).InnerText <> "" Then
                                                    sprCGDeduct_Sheet1.Cells(i1, 3).Text = Format(CDate(objChildXmlNodeDeduc.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                End If
                                                ' The fifth child is copied as raw text without Val,
                                                ' unlike the loss grids below.
                                                sprCGDeduct_Sheet1.Cells(i1, 4).Text = objChildXmlNodeDeduc.ChildNodes(4).InnerText

                                                intChildCount += 1
                                            Case "TotDeductClaim"
                                                ' Also copied as raw text, so a blank total stays
                                                ' blank instead of becoming 0.
                                                txtTotalDeductClaim.Text = objChildXmlNodeDeduc.InnerText
                                            Case "DeductPAN"
                                                If objChildXmlNodeDeduc.HasChildNodes = True Then
                                                    ' Takes the text of the first child only. An element
                                                    ' without children clears the box instead of keeping
                                                    ' a previous value.
                                                    txtDeductPAN.Text = objChildXmlNodeDeduc.ChildNodes(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each recognised child fills one fixed row of sprCGSetOffLOsses, rows 0
                        ' to 7 in the order of the cases. In every case the child at index 0 is
                        ' never read, and values start at index 1.
                        Case "CurrYrLosses"
                            If objChildXmlNode.HasChildNodes = True Then
                                For i1 = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objChildXmlNodeCYLosses As XmlNode
                                    objChildXmlNodeCYLosses = objChildXmlNode.ChildNodes(i1)
                                    If Not objChildXmlNodeCYLosses Is Nothing Then
                                        Select Case objChildXmlNodeCYLosses.Name.Replace(strVar, "")
                                            Case "InLossSetOff"
                                                ' Row 0 receives children 1 to 5 in columns 3 to 7.
                                                ' Columns 0 to 2 and 8 are not written.
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = Val(objChildXmlNodeCYLosses.ChildNodes(5).InnerText)
                                            Case "InStcg15Per"
                                                ' Row 1 uses columns 2, 4, 5 and 8, skipping column
                                                ' 3. So child 2 lands in column 4, not 3, and a
                                                ' change to the column layout must keep this gap.
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                            Case "InStcg30Per"
                                                ' Row 2 skips column 4 instead: children 1 to 4 go
                                                ' to columns 2, 3, 5 and 8.
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                            Case "InStcgAppRate"
                                                ' Row 3 skips column 5: children 1 to 4 go to
                                                ' columns 2, 3, 4 and 8.
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                            Case "InLtcg10Per"
                                                ' Row 4 reads six values, children 1 to 6, into
                                                ' columns 2 to 5, 7 and 8. Column 6 is skipped.
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = Val(objChildXmlNodeCYLosses.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = Val(objChildXmlNodeCYLosses.ChildNodes(6).InnerText)
                                            Case "InLtcg20Per"
                                                ' Row 5 reads six values, children 1 to 6, into
                                                ' columns 2 to 6 and 8. Column 7 is skipped.
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = Val(objChildXmlNodeCYLosses.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = Val(objChildXmlNodeCYLosses.ChildNodes(6).InnerText)
                                            Case "TotLossSetOff"
                                                ' Totals go to row 6, columns 3 to 7, from children
                                                ' 1 to 5.
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = Val(objChildXmlNodeCYLosses.ChildNodes(5).InnerText)
                                            Case "LossRemainSetOff"
                                                ' Row 7 has the same layout as row 6: children 1 to
                                                ' 5 go to columns 3 to 7.
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = Val(objChildXmlNodeCYLosses.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = Val(objChildXmlNodeCYLosses.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = Val(objChildXmlNodeCYLosses.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = Val(objChildXmlNodeCYLosses.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = Val(objChildXmlNodeCYLosses.ChildNodes(5).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each recognised child fills one row of sprSetOffCY, rows 0 to 4. The
                        ' values come from the grandchildren of the child's first element, not
                        ' from its direct children.
                        Case "AccruOrRecOfCG"
                            If objChildXmlNode.HasChildNodes = True Then
                                For i1 = 0 To objChildXmlNode.ChildNodes.Count - 1
                                    Dim objChildXmlNodePrevYrLosses As XmlNode
                                    objChildXmlNodePrevYrLosses = objChildXmlNode.ChildNodes(i1)
                                    If Not objChildXmlNodePrevYrLosses Is Nothing Then
                                        Select Case objChildXmlNodePrevYrLosses.Name.Replace(strVar, "")
                                            Case "ShortTermUnder15Per"
                                                ' Grandchildren 0 to 3 map to columns 1 to 4, and
                                                ' column 0 is never written. If the first child has
                                                ' fewer than four children, the missing index raises
                                                ' an error and only that cell is skipped.
                                                sprSetOffCY_Sheet1.Cells(0, 1).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 2).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 3).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 4).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(3).InnerText)
                                            Case "ShortTermUnder30Per"
                                                ' Row 1 follows the same four-column mapping as row
                                                ' 0.
                                                sprSetOffCY_Sheet1.Cells(1, 1).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 2).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 3).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 4).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(3).InnerText)
                                            Case "ShortTermUnderAppRate"
                                                ' Row 2 follows the same mapping, read from this
                                                ' element's first child.
                                                sprSetOffCY_Sheet1.Cells(2, 1).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 2).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 3).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 4).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(3).InnerText)
                                            Case "LongTermUnder10Per"
                                                ' Row 3 follows the same mapping.
                                                sprSetOffCY_Sheet1.Cells(3, 1).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 2).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 3).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 4).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(3).InnerText)
                                            Case "LongTermUnder20Per"
                                                ' Row 4 is the last row this method writes in
                                                ' sprSetOffCY. Rows beyond it are never touched.
                                                sprSetOffCY_Sheet1.Cells(4, 1).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 2).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 3).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 4).Text = Val(objChildXmlNodePrevYrLosses.ChildNodes(0).ChildNodes(3).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
