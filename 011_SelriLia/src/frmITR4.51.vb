' Fills the capital-gains schedule part of the form from an imported XML return.
' ImportScheduleCGFor23 finds the schedule's root element by XPath, walks its direct children in
' document order and dispatches on each child's name with the namespace prefix removed. Short- and
' long-term gain sections are handed to two other import routines along with the whole document.
' Totals, deduction claims, current-year loss set-off and accrual figures are copied as text into
' text boxes and three spread sheets. Most values are placed by child position rather than by
' element name, so the order of child elements in the XML is part of what the code relies on.
Imports System.Windows.Forms
Imports System.Xml

Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is the prefix used both in the XPath query and stripped from element names, so nsmgr
    ''' must resolve it or nothing is found. Only the first matching element in the document is
    ''' read. Nothing is cleared beforehand, so any cell or box with no matching XML keeps the text
    ''' it already held.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)

        ' Any runtime error, such as reading InnerText of a child index the element does not have,
        ' skips only that statement and continues with the next. A short or malformed element
        ' therefore fills the cells it can and leaves the rest untouched, instead of stopping the
        ' import.
        On Error Resume Next

        ' The leading // searches the whole document at any depth; for example, prefix p: and root
        ' name R give the query //p:R.
        Dim rootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Without the section, and likewise when it has no children, the form is left exactly as
        ' it was.
        If rootNode Is Nothing Then
            Exit Sub
        End If
        Dim BaseNode As XmlNode
        If (rootNode.HasChildNodes) Then
            For j = 0 To rootNode.ChildNodes.Count - 1
                BaseNode = rootNode.ChildNodes(j)
                If BaseNode IsNot Nothing Then
                    ' Replace removes the prefix wherever it occurs in the name, so
                    ' p:TotScheduleCGFor23 is matched as TotScheduleCGFor23. Child names not
                    ' listed below fall through and are ignored.
                    Select Case BaseNode.Name.Replace(strVar, "")

                        Case "ShortTermCapGainFor23"

                            ' The nested routines receive the whole document and a section name
                            ' rather than BaseNode, so they locate their own section.
                            ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)
                        Case "LongTermCapGain23"
                            ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)
                        Case "TotScheduleCGFor23"
                            ' The schedule total is copied as given in the XML and is not
                            ' recomputed from the grids.
                            txtTotalCG.Text = BaseNode.InnerText

                        Case "DeducClaimInfo"
                            If (BaseNode.HasChildNodes) Then
                                Dim localSubchildnode As XmlNode
                                ' l is the position among all children of DeducClaimInfo and is
                                ' also used as the grid row. Any TotDeductClaim or DeductPAN
                                ' element placed before a DeducClaimDtls therefore shifts that
                                ' detail down and leaves an untouched row above it.
                                For l = 0 To BaseNode.ChildNodes.Count - 1
                                    localSubchildnode = BaseNode.ChildNodes(l)
                                    If localSubchildnode IsNot Nothing Then
                                        Select Case localSubchildnode.Name.Replace(strVar, "")
                                            Case "DeducClaimDtls"
                                                ' Grows the grid one row at a time so that a spare
                                                ' row stays after the last filled one. With RowCount
                                                ' 1, l = 0 satisfies 0 >= 0 and RowCount becomes 2;
                                                ' with RowCount 5, l = 2 adds nothing.
                                                If l >= sprCGDeduct_Sheet1.RowCount - 1 Then
                                                    sprCGDeduct_Sheet1.RowCount += 1
                                                End If
                                                ' The five columns take the detail's first five
                                                ' children by position, whatever those children are
                                                ' named.
                                                sprCGDeduct_Sheet1.Cells(l, 0).Text = localSubchildnode.ChildNodes(0).InnerText
                                                sprCGDeduct_Sheet1.Cells(l, 1).Text = localSubchildnode.ChildNodes(1).InnerText
                                                sprCGDeduct_Sheet1.Cells(l, 2).Text = localSubchildnode.ChildNodes(2).InnerText
                                                ' An empty date is skipped, so the cell keeps its
                                                ' previous text. Otherwise CDate parses the text
                                                ' using the current culture and it is rewritten as
                                                ' day/month/year; for example, 2023-04-15 becomes
                                                ' 15/04/2023.
                                                If Not localSubchildnode.ChildNodes(3).InnerText = "" Then sprCGDeduct_Sheet1.Cells(l, 3).Text = Format(CDate(localSubchildnode.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                sprCGDeduct_Sheet1.Cells(l, 4).Text = localSubchildnode.ChildNodes(4).InnerText
                                            Case "TotDeductClaim"
                                                txtTotalDeductClaim.Text = localSubchildnode.InnerText
                                            Case "DeductPAN"
                                                ' An empty DeductPAN element clears the box rather
                                                ' than leaving text from an earlier import.
                                                If localSubchildnode.HasChildNodes Then
                                                    txtDeductPAN.Text = localSubchildnode.ChildNodes(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Every entry in this section is read from child 1 onward, and child 0 of
                        ' each entry is never used. The row is fixed by the entry name, rows 0 to
                        ' 7 in the order listed.
                        Case "CurrYrLosses"
                            If (BaseNode.HasChildNodes) Then
                                Dim SubChildnode As XmlNode
                                For l = 0 To BaseNode.ChildNodes.Count - 1
                                    SubChildnode = BaseNode.ChildNodes(l)
                                    If SubChildnode IsNot Nothing Then
                                        Select Case SubChildnode.Name.Replace(strVar, "")
                                            ' Children 1 to 5 go to columns 3 to 7 of row 0. Each
                                            ' later row uses its own column set, so the grid is
                                            ' filled sparsely and the target cells differ row by
                                            ' row.
                                            Case "InLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = SubChildnode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = SubChildnode.ChildNodes(5).InnerText
                                            ' The short-term rows 1 to 3 each read four children
                                            ' and always write column 8. They skip the column
                                            ' matching their own row's rate: column 3 for row 1,
                                            ' column 4 for row 2 and column 5 for row 3.
                                            Case "InStcg15Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = SubChildnode.ChildNodes(4).InnerText
                                            Case "InStcg30Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = SubChildnode.ChildNodes(4).InnerText
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = SubChildnode.ChildNodes(4).InnerText
                                            ' The long-term rows read six children, 1 to 6. Row 4
                                            ' skips column 6 and row 5 skips column 7, while both
                                            ' end in column 8.
                                            Case "InLtcg10Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = SubChildnode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = SubChildnode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = SubChildnode.ChildNodes(6).InnerText
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = SubChildnode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = SubChildnode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = SubChildnode.ChildNodes(6).InnerText
                                            ' Total and remaining rows use the same layout as row
                                            ' 0, children 1 to 5 into columns 3 to 7, and leave
                                            ' column 8 untouched.
                                            Case "TotLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = SubChildnode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = SubChildnode.ChildNodes(5).InnerText
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = SubChildnode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = SubChildnode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = SubChildnode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = SubChildnode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = SubChildnode.ChildNodes(5).InnerText

                                        End Select
                                    End If
                                Next
                            End If

                        ' Values here sit one level deeper. The first child of each entry holds
                        ' four values, which go into columns 1 to 4 of a row chosen by the entry
                        ' name, rows 0 to 4. Any later children of the entry are ignored.
                        Case "AccruOrRecOfCG"
                            If (BaseNode.HasChildNodes) Then
                                Dim SubChildnode As XmlNode
                                For l = 0 To BaseNode.ChildNodes.Count - 1
                                    SubChildnode = BaseNode.ChildNodes(l)
                                    If SubChildnode IsNot Nothing Then
                                        Select Case SubChildnode.Name.Replace(strVar, "")
                                            Case "ShortTermUnder15Per"
                                                ' Column 0 of this grid is never written, so
                                                ' whatever it holds stays as it was.
                                                sprSetOffCY_Sheet1.Cells(0, 1).Text = SubChildnode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 2).Text = SubChildnode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 3).Text = SubChildnode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 4).Text = SubChildnode.ChildNodes(0).ChildNodes(3).InnerText
                                            Case "ShortTermUnder30Per"
                                                sprSetOffCY_Sheet1.Cells(1, 1).Text = SubChildnode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 2).Text = SubChildnode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 3).Text = SubChildnode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 4).Text = SubChildnode.ChildNodes(0).ChildNodes(3).InnerText
                                            Case "ShortTermUnderAppRate"
                                                sprSetOffCY_Sheet1.Cells(2, 1).Text = SubChildnode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 2).Text = SubChildnode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 3).Text = SubChildnode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 4).Text = SubChildnode.ChildNodes(0).ChildNodes(3).InnerText
                                            ' Long-term rows 3 and 4 follow the same layout as the
                                            ' short-term rows above.
                                            Case "LongTermUnder10Per"
                                                sprSetOffCY_Sheet1.Cells(3, 1).Text = SubChildnode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 2).Text = SubChildnode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 3).Text = SubChildnode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 4).Text = SubChildnode.ChildNodes(0).ChildNodes(3).InnerText
                                            Case "LongTermUnder20Per"
                                                sprSetOffCY_Sheet1.Cells(4, 1).Text = SubChildnode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 2).Text = SubChildnode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 3).Text = SubChildnode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 4).Text = SubChildnode.ChildNodes(0).ChildNodes(3).InnerText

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
