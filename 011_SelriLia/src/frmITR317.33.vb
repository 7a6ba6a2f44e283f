' Reads two depreciation schedules from a loaded XML return and copies their summary figures into
' column 2 of sprDEP_Sheet1 and then sprDCG_Sheet1. Each schedule is found by a descendant XPath
' search. Only its summary child is opened, and inside that, known element names map to fixed
' rows. Multi-value summaries are read by child position rather than by name, so element order in
' the XML decides the target row. A missing DEP schedule is skipped, while a missing DCG schedule
' ends the routine.
Imports System.Xml
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is removed from element names before matching and is also placed in front of the
    ''' schedule names in the XPath, so nsmgr must resolve whatever prefix it carries; the ByRef
    ''' arguments are only read.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        '**************** PERMANENT AND UNABSORBED DEPRECIATION ********************* 
        On Error Resume Next
        ' Under On Error Resume Next a failing statement is skipped and the next one runs. A
        ' summary with fewer children than expected therefore leaves the unread rows untouched
        ' instead of stopping the import.
        Dim nodeList, nodelist2 As XmlNode
        ' Every value on both sheets goes to column 2; the variable is reset to 2 before the DCG
        ' block.
        Dim intCol As Integer = 2


        'Dep
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        ' With "//", the schedule can sit at any depth, and SelectSingleNode returns only the
        ' first match in document order; when there is none, DEP is skipped but DCG still runs.
        If nodeList IsNot Nothing Then
            If nodeList.HasChildNodes Then
                ' ChildNodes also includes text and comment nodes, whose names such as "#text"
                ' never match a case and are ignored.
                For i As Integer = 0 To nodeList.ChildNodes.Count - 1
                    nodelist2 = nodeList.ChildNodes(i)
                    If nodelist2 IsNot Nothing Then
                        ' Replace strips every occurrence of strVar, not only a leading one. With
                        ' strVar "p:", the name "p:SummaryFromDeprSch" becomes
                        ' "SummaryFromDeprSch".
                        Select Case nodelist2.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If nodelist2.HasChildNodes Then
                                    Dim nodeList3 As XmlNode
                                    For j As Integer = 0 To nodelist2.ChildNodes.Count - 1
                                        nodeList3 = nodelist2.ChildNodes(j)
                                        If nodeList3 IsNot Nothing Then
                                            Select Case nodeList3.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"
                                                    ' Rows 1 to 8 take the first eight children by
                                                    ' position. Val keeps the leading numeric part, so
                                                    ' "1500" gives 1500 and "" gives 0. A missing child
                                                    ' makes the indexer return Nothing, reading
                                                    ' InnerText throws, and execution moves on to the
                                                    ' next row.
                                                    sprDEP_Sheet1.Cells(1, intCol).Value = Val(nodeList3.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(2, intCol).Value = Val(nodeList3.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(3, intCol).Value = Val(nodeList3.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(4, intCol).Value = Val(nodeList3.ChildNodes(3).InnerText)
                                                    sprDEP_Sheet1.Cells(5, intCol).Value = Val(nodeList3.ChildNodes(4).InnerText)
                                                    sprDEP_Sheet1.Cells(6, intCol).Value = Val(nodeList3.ChildNodes(5).InnerText)
                                                    sprDEP_Sheet1.Cells(7, intCol).Value = Val(nodeList3.ChildNodes(6).InnerText)
                                                    sprDEP_Sheet1.Cells(8, intCol).Value = Val(nodeList3.ChildNodes(7).InnerText)
                                                Case "BuildingSummary"
                                                    ' Building figures start at row 10, so this routine
                                                    ' never writes row 9.
                                                    sprDEP_Sheet1.Cells(10, intCol).Value = Val(nodeList3.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(11, intCol).Value = Val(nodeList3.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(12, intCol).Value = Val(nodeList3.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(13, intCol).Value = Val(nodeList3.ChildNodes(3).InnerText)
                                                Case "FurnitureSummary"
                                                    ' These single-value summaries read the node's own
                                                    ' InnerText, which joins all descendant text; a node
                                                    ' whose only text is "2500" yields 2500.
                                                    sprDEP_Sheet1.Cells(14, intCol).Value = Val(nodeList3.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(15, intCol).Value = Val(nodeList3.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(16, intCol).Value = Val(nodeList3.InnerText)
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(17, intCol).Value = Val(nodeList3.InnerText)

                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        '**************** CARRY FORWARD AND UNABSORBED DEPRECIATION ********************* 
        intCol = 2
        'Dep
        nodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' Unlike the DEP block, a missing DCG schedule ends the routine here, since nothing else
        ' follows it.
        If nodeList Is Nothing Then
            Exit Sub
        End If
        If nodeList.HasChildNodes Then
            For i As Integer = 0 To nodeList.ChildNodes.Count - 1
                nodelist2 = nodeList.ChildNodes(i)
                If nodelist2 IsNot Nothing Then
                    Select Case nodelist2.Name.Replace(strVar, "")
                        ' The walk is the same as in the DEP block, with CG-suffixed names at this
                        ' level, and uses the same row layout (1 to 8, then 10 to 17).
                        Case "SummaryFromDeprSchCG"
                            If nodelist2.HasChildNodes Then
                                Dim nodeList3 As XmlNode
                                For j As Integer = 0 To nodelist2.ChildNodes.Count - 1
                                    nodeList3 = nodelist2.ChildNodes(j)
                                    If nodeList3 IsNot Nothing Then
                                        Select Case nodeList3.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                ' Because children are indexed by position, an extra
                                                ' child node such as an XML comment shifts each
                                                ' later figure down one row.
                                                sprDCG_Sheet1.Cells(1, intCol).Value = nodeList3.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(2, intCol).Value = Val(nodeList3.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, intCol).Value = Val(nodeList3.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, intCol).Value = Val(nodeList3.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, intCol).Value = Val(nodeList3.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, intCol).Value = Val(nodeList3.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, intCol).Value = Val(nodeList3.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, intCol).Value = Val(nodeList3.ChildNodes(7).InnerText)
                                            Case "BuildingSummaryCG"
                                                sprDCG_Sheet1.Cells(10, intCol).Value = nodeList3.ChildNodes(0).InnerText
                                                sprDCG_Sheet1.Cells(11, intCol).Value = nodeList3.ChildNodes(1).InnerText
                                                sprDCG_Sheet1.Cells(12, intCol).Value = nodeList3.ChildNodes(2).InnerText
                                                sprDCG_Sheet1.Cells(13, intCol).Value = nodeList3.ChildNodes(3).InnerText
                                            Case "FurnitureSummary"
                                                sprDCG_Sheet1.Cells(14, intCol).Value = nodeList3.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, intCol).Value = nodeList3.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, intCol).Value = nodeList3.InnerText
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(17, intCol).Value = nodeList3.InnerText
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
