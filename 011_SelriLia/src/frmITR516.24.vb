' Fills two grid sheets from an XML document the form has already loaded. The first ScheduleDEP
' element supplies depreciation summary figures for column 3 of sprDEP_Sheet1, and the first
' ScheduleDCG element supplies the same layout of figures for column 2 of sprDCG_Sheet1. Element
' names are compared after the prefix in strVar is removed, and the XPath queries go through
' nsmgr, so XmlDoc, strVar and nsmgr must be set before this runs. Every value passes through Val,
' and errors are suppressed, so a malformed element leaves its cells as they were instead of
' stopping the import.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Both schedules are handled the same way: the root is found, then its summary child, then
    ''' each named grandchild is mapped to fixed rows in one column.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG()
        ' A failing statement is skipped and the next one runs. For example, a
        ' PlantMachinerySummary with only five children fills rows 1 to 5, and the lookups for
        ' ChildNodes(5) to (7) fail, so rows 6 to 8 keep their old values.
        On Error Resume Next
        Dim i As Integer
        Dim rootNode As XmlNode
        Dim ChildNode As XmlNode
        'ScheduleDEP
        i = 3
        ' SelectSingleNode returns only the first match in document order, so any later
        ' ScheduleDEP elements are ignored.
        rootNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        If Not rootNode Is Nothing Then
            If rootNode.HasChildNodes Then
                For Each ChildNode In rootNode.ChildNodes
                    If Not ChildNode Is Nothing Then
                        ' Removing strVar from the qualified name leaves the local name that the
                        ' Case labels compare against. Replace removes every occurrence of strVar,
                        ' not just a leading one.
                        Select Case ChildNode.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If ChildNode.HasChildNodes Then
                                    Dim ChildNodeSub As XmlNode
                                    For Each ChildNodeSub In ChildNode.ChildNodes
                                        If Not ChildNodeSub Is Nothing Then
                                            'DepreciationSummary s 
                                            Select Case ChildNodeSub.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"

                                                    ' Children are read by position, not by name, so the
                                                    ' order of elements in the XML decides the row. Val
                                                    ' reads leading digits and stops at the first other
                                                    ' character, so "1500abc" gives 1500 and non-numeric
                                                    ' text gives 0.
                                                    sprDEP_Sheet1.Cells(1, i).Value = Val(ChildNodeSub.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(2, i).Value = Val(ChildNodeSub.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(3, i).Value = Val(ChildNodeSub.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(4, i).Value = Val(ChildNodeSub.ChildNodes(3).InnerText)
                                                    sprDEP_Sheet1.Cells(5, i).Value = Val(ChildNodeSub.ChildNodes(4).InnerText)
                                                    sprDEP_Sheet1.Cells(6, i).Value = Val(ChildNodeSub.ChildNodes(5).InnerText)
                                                    sprDEP_Sheet1.Cells(7, i).Value = Val(ChildNodeSub.ChildNodes(6).InnerText)
                                                    sprDEP_Sheet1.Cells(8, i).Value = Val(ChildNodeSub.ChildNodes(7).InnerText)
                                                ' No branch writes to row 9, in either sheet, so
                                                ' whatever that row holds is left unchanged by the
                                                ' import.
                                                Case "BuildingSummary"
                                                    sprDEP_Sheet1.Cells(10, i).Value = Val(ChildNodeSub.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(11, i).Value = Val(ChildNodeSub.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(12, i).Value = Val(ChildNodeSub.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(13, i).Value = Val(ChildNodeSub.ChildNodes(3).InnerText)
                                                Case "FurnitureSummary"
                                                    ' These summaries are single values, so the whole
                                                    ' InnerText of the element goes into one cell rather
                                                    ' than being split into children.
                                                    sprDEP_Sheet1.Cells(14, i).Value = Val(ChildNodeSub.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(15, i).Value = Val(ChildNodeSub.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(16, i).Value = Val(ChildNodeSub.InnerText)
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(17, i).Value = Val(ChildNodeSub.InnerText)
                                            End Select

                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'ScheduleDCG
        i = 2
        ' The same lookup as for ScheduleDEP, reusing rootNode; a missing ScheduleDEP above does
        ' not prevent this lookup.
        rootNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' Nothing follows this schedule, so leaving here has the same effect as skipping the
        ' block.
        If rootNode Is Nothing Then
            Exit Sub
        End If
        If rootNode.HasChildNodes Then
            For Each ChildNode In rootNode.ChildNodes
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "SummaryFromDeprSchCG"
                            If ChildNode.HasChildNodes Then
                                Dim ChildNodeSub As XmlNode
                                For Each ChildNodeSub In ChildNode.ChildNodes
                                    If Not ChildNodeSub Is Nothing Then
                                        'DepreciationSummary s 
                                        Select Case ChildNodeSub.Name.Replace(strVar, "")
                                            ' The plant and building elements here are matched by
                                            ' names ending in CG, and they fill the same rows as
                                            ' on the DEP sheet: 1 to 8 and 10 to 13.
                                            Case "PlantMachinerySummaryCG"
                                                sprDCG_Sheet1.Cells(1, i).Value = Val(ChildNodeSub.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(2, i).Value = Val(ChildNodeSub.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, i).Value = Val(ChildNodeSub.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, i).Value = Val(ChildNodeSub.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, i).Value = Val(ChildNodeSub.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, i).Value = Val(ChildNodeSub.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, i).Value = Val(ChildNodeSub.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, i).Value = Val(ChildNodeSub.ChildNodes(7).InnerText)
                                            Case "BuildingSummaryCG"
                                                sprDCG_Sheet1.Cells(10, i).Value = Val(ChildNodeSub.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(11, i).Value = Val(ChildNodeSub.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(12, i).Value = Val(ChildNodeSub.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(13, i).Value = Val(ChildNodeSub.ChildNodes(3).InnerText)
                                            ' Unlike the plant and building cases above, these
                                            ' four labels carry no CG suffix, so they match the
                                            ' same element names as in the DEP schedule.
                                            Case "FurnitureSummary"
                                                sprDCG_Sheet1.Cells(14, i).Value = Val(ChildNodeSub.InnerText)
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, i).Value = Val(ChildNodeSub.InnerText)
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, i).Value = Val(ChildNodeSub.InnerText)
                                            Case "TotalDepreciation"
                                                ' Row 17 receives the total as it appears in the
                                                ' XML; it is not recomputed from the rows above.
                                                sprDCG_Sheet1.Cells(17, i).Value = Val(ChildNodeSub.InnerText)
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
