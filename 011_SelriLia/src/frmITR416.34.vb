' Fills the grid sheet sprDOA_Sheet1 from one section of a loaded XML document. The section root
' is found by XPath, then its children are walked three levels down and each leaf's text is copied
' into a fixed cell. The asset group element (Building, FurnitureFittings, IntangibleAssets,
' Ships) and its rate child together pick the column, and the leaf's own name picks the row, so
' all four groups share the same rows, 0 to 14. The caller must have loaded XmlDoc and registered
' in nsmgr the prefix that strVar carries, because both the XPath and every name comparison depend
' on it. Cells whose elements are absent from the XML keep their earlier text.
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Arguments are the document, a prefix text that is both put in front of the root name and
    ''' stripped from every element name, the root element's local name, and the namespace manager
    ''' that resolves that prefix. None of the ByRef arguments is reassigned, so the caller gets
    ''' them back unchanged. The only effect of the method is writing to sprDOA_Sheet1 cells.
    ''' </summary>
    Private Sub ImportScheduleDOA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' With this in force, any runtime error skips only the statement that raised it, and
        ' execution carries on with the next one. Such errors include a failed XPath, a null node
        ' or a cell write the sheet rejects. A bad element can therefore leave some cells filled
        ' and others untouched, instead of stopping the whole import.
        On Error Resume Next
        Dim xmlNodeRoot As Xml.XmlNode
        Dim int1 As Integer
        ' The XPath joins the prefix to the root name and searches the whole document. For
        ' example, strVar "p:" and RootNodeName "Root" give the query //p:Root, and p must then be
        ' mapped in nsmgr. If several elements match, only the first in document order is used. An
        ' unmapped prefix makes SelectSingleNode throw; execution resumes past the error and
        ' xmlNodeRoot stays Nothing.
        xmlNodeRoot = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)
        int1 = 0

        ' A missing section, or a query that failed, ends the import here without touching the
        ' sheet.
        If xmlNodeRoot Is Nothing Then
            Exit Sub
        Else
            Dim count As Integer = 0

            ' Each direct child of the section is treated as an asset group, visited in document
            ' order. If the same group appears twice, its later values overwrite the earlier ones
            ' in the same cells.
            If xmlNodeRoot.HasChildNodes Then
                For index = 0 To xmlNodeRoot.ChildNodes.Count - 1
                    Dim xmlChildNode As Xml.XmlNode = xmlNodeRoot.ChildNodes(index)


                    If xmlChildNode Is Nothing Then
                    Else
                        ' Stripping strVar turns a qualified name such as p:Ships into Ships, so
                        ' the cases can use bare names. Replace removes every occurrence of strVar
                        ' in the name, not just a leading one. Children whose stripped name
                        ' matches no case, including comment nodes, are ignored.
                        Select Case xmlChildNode.Name.Replace(strVar, "")
                            ' Building is the only group with three recognised rate children, each
                            ' with its own column from 1 to 3. The other groups each map a single
                            ' rate to a single column.
                            Case "Building"
                                If xmlChildNode.HasChildNodes Then
                                    For Jndex = 0 To xmlChildNode.ChildNodes.Count - 1
                                        ' XmlNodeBuilding holds the current rate child in every
                                        ' group, not only under Building, and its stripped name
                                        ' decides the column.
                                        Dim XmlNodeBuilding As Xml.XmlNode = xmlChildNode.ChildNodes(Jndex)
                                        ' index1 is reset for each rate child, so a column never
                                        ' carries over from a sibling. A rate child whose name is
                                        ' none of the three below keeps 0, and its values are
                                        ' written to column 0.
                                        Dim index1 As Integer = 0
                                        Select Case XmlNodeBuilding.Name.Replace(strVar, "")
                                            Case "Rate5"
                                                index1 = 1
                                            Case "Rate10"
                                                index1 = 2
                                            Case "Rate100"
                                                index1 = 3
                                        End Select
                                        ' Only the first child of the rate element is read, and
                                        ' that child's own children carry the values. If the first
                                        ' child is a text or comment node, it has no element
                                        ' children, so nothing is written for that rate.
                                        If XmlNodeBuilding.HasChildNodes Then
                                            ' This second check guards the access to
                                            ' ChildNodes(0).ChildNodes, so an empty first child
                                            ' writes nothing and its rate column stays as it was.
                                            If XmlNodeBuilding.ChildNodes(0).HasChildNodes Then
                                                ' The loop covers every child of that first child,
                                                ' so leaves may come in any order; each is matched
                                                ' by name, not by position.
                                                For KndexBuilding = 0 To XmlNodeBuilding.ChildNodes(0).ChildNodes.Count - 1
                                                    ' The stripped leaf name picks the row, 0 to 14, in
                                                    ' the same order for every group. For example,
                                                    ' p:Building, then p:Rate10, then its first child,
                                                    ' then p:TotalDepreciation with text 1200 gives
                                                    ' column 2 and row 11, so Cells(11, 2).Text becomes
                                                    ' 1200. InnerText is copied as is, with no number
                                                    ' parsing or formatting. Leaves with other names are
                                                    ' skipped.
                                                    Select Case XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).Name.Replace(strVar, "")
                                                        Case "WDVFirstDay"
                                                            sprDOA_Sheet1.Cells(0, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnGT180DayAdditions"
                                                            sprDOA_Sheet1.Cells(9, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnLessThan180DayAdditions"
                                                            sprDOA_Sheet1.Cells(10, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "TotalDepreciation"
                                                            sprDOA_Sheet1.Cells(11, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(12, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(13, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "WDVLastDay"
                                                            ' WDVLastDay fills the last row, 14. If a leaf name
                                                            ' repeats under the same rate element, the one last
                                                            ' in document order ends up in the cell.
                                                            sprDOA_Sheet1.Cells(14, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                            ' FurnitureFittings follows the Building steps exactly; only the
                            ' rate-to-column table differs. A change to the row mapping therefore
                            ' has to be made in all four copies to keep the groups aligned in the
                            ' same rows.
                            Case "FurnitureFittings"
                                If xmlChildNode.HasChildNodes Then
                                    ' Each child of the group is tried as a rate element. One with
                                    ' an unrecognised name still has its leaves written, into
                                    ' column 0.
                                    For Jndex = 0 To xmlChildNode.ChildNodes.Count - 1
                                        Dim XmlNodeBuilding As Xml.XmlNode = xmlChildNode.ChildNodes(Jndex)
                                        Dim index1 As Integer = 0
                                        Select Case XmlNodeBuilding.Name.Replace(strVar, "")
                                            ' Rate10 here goes to column 4, apart from Building's
                                            ' Rate10 in column 2, because the column is chosen by
                                            ' group and rate together.
                                            Case "Rate10"
                                                index1 = 4
                                        End Select
                                        If XmlNodeBuilding.HasChildNodes Then
                                            If XmlNodeBuilding.ChildNodes(0).HasChildNodes Then
                                                For KndexBuilding = 0 To XmlNodeBuilding.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).Name.Replace(strVar, "")
                                                        Case "WDVFirstDay"
                                                            sprDOA_Sheet1.Cells(0, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnGT180DayAdditions"
                                                            sprDOA_Sheet1.Cells(9, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnLessThan180DayAdditions"
                                                            sprDOA_Sheet1.Cells(10, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "TotalDepreciation"
                                                            sprDOA_Sheet1.Cells(11, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(12, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(13, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "WDVLastDay"
                                                            sprDOA_Sheet1.Cells(14, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                            ' IntangibleAssets recognises only Rate25, placed in column 5. Any
                            ' other rate child under it falls back to column 0, as in the other
                            ' groups.
                            Case "IntangibleAssets"
                                If xmlChildNode.HasChildNodes Then
                                    ' The rate element, its first child and that child's leaves
                                    ' are walked exactly as under Building, with the same fifteen
                                    ' row names.
                                    For Jndex = 0 To xmlChildNode.ChildNodes.Count - 1
                                        Dim XmlNodeBuilding As Xml.XmlNode = xmlChildNode.ChildNodes(Jndex)
                                        Dim index1 As Integer = 0
                                        Select Case XmlNodeBuilding.Name.Replace(strVar, "")
                                            Case "Rate25"
                                                index1 = 5
                                        End Select
                                        If XmlNodeBuilding.HasChildNodes Then
                                            If XmlNodeBuilding.ChildNodes(0).HasChildNodes Then
                                                For KndexBuilding = 0 To XmlNodeBuilding.ChildNodes(0).ChildNodes.Count - 1
                                                    Select Case XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).Name.Replace(strVar, "")
                                                        Case "WDVFirstDay"
                                                            sprDOA_Sheet1.Cells(0, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnGT180DayAdditions"
                                                            sprDOA_Sheet1.Cells(9, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnLessThan180DayAdditions"
                                                            sprDOA_Sheet1.Cells(10, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "TotalDepreciation"
                                                            sprDOA_Sheet1.Cells(11, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(12, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(13, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "WDVLastDay"
                                                            sprDOA_Sheet1.Cells(14, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                            ' Ships recognises only Rate20, placed in column 6, the highest column
                            ' this method writes. The writes reach columns 0 to 6 and rows 0 to
                            ' 14, so the sheet needs at least that many of each to hold every
                            ' value.
                            Case "Ships"
                                If xmlChildNode.HasChildNodes Then
                                    For Jndex = 0 To xmlChildNode.ChildNodes.Count - 1
                                        Dim XmlNodeBuilding As Xml.XmlNode = xmlChildNode.ChildNodes(Jndex)
                                        Dim index1 As Integer = 0
                                        Select Case XmlNodeBuilding.Name.Replace(strVar, "")
                                            Case "Rate20"
                                                index1 = 6
                                        End Select
                                        ' The same two-level guard applies as in the other groups:
                                        ' the rate element must have a first child, and that child
                                        ' must itself have children, before any row is looked up.
                                        If XmlNodeBuilding.HasChildNodes Then
                                            If XmlNodeBuilding.ChildNodes(0).HasChildNodes Then
                                                For KndexBuilding = 0 To XmlNodeBuilding.ChildNodes(0).ChildNodes.Count - 1
                                                    ' As in every group, cell text is replaced, not
                                                    ' appended. Values absent from this XML leave the
                                                    ' sheet's prior contents in place, so the sheet has
                                                    ' to be cleared beforehand if old values must not
                                                    ' survive an import.
                                                    Select Case XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).Name.Replace(strVar, "")
                                                        Case "WDVFirstDay"
                                                            sprDOA_Sheet1.Cells(0, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsGrThan180Days"
                                                            sprDOA_Sheet1.Cells(1, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationTotalPeriod"
                                                            sprDOA_Sheet1.Cells(2, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "FullRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(3, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AdditionsLessThan180Days"
                                                            sprDOA_Sheet1.Cells(4, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "RealizationPeriodLessThan180days"
                                                            sprDOA_Sheet1.Cells(5, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "HalfRateDeprAmt"
                                                            sprDOA_Sheet1.Cells(6, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtFullRate"
                                                            sprDOA_Sheet1.Cells(7, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "DepreciationAtHalfRate"
                                                            sprDOA_Sheet1.Cells(8, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnGT180DayAdditions"
                                                            sprDOA_Sheet1.Cells(9, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "AddlnDeprOnLessThan180DayAdditions"
                                                            sprDOA_Sheet1.Cells(10, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "TotalDepreciation"
                                                            sprDOA_Sheet1.Cells(11, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "ExpdrOnTrforSaleAsset"
                                                            sprDOA_Sheet1.Cells(12, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "CapGainUs50"
                                                            sprDOA_Sheet1.Cells(13, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                        Case "WDVLastDay"
                                                            sprDOA_Sheet1.Cells(14, index1).Text = XmlNodeBuilding.ChildNodes(0).ChildNodes(KndexBuilding).InnerText
                                                    End Select
                                                Next
                                            End If
                                        End If
                                    Next
                                End If
                        End Select ''''end select of root
                    End If
                Next
            End If

        End If

    End Sub
End Class
