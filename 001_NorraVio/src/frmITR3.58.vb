' Imports depreciation summary figures from an income-tax return XML document into two grids on
' the form. The method finds the ScheduleDEP element and copies its SummaryFromDeprSch totals into
' sprDEP_Sheet1. It then finds ScheduleDCG and copies the SummaryFromDeprSchCG totals into
' sprDCG_Sheet1. Element names are matched after the caller's namespace prefix is stripped. Each
' value is written to a fixed row in column 2 of its grid.
Option Strict Off
Option Explicit On
Imports System.Xml
Imports System.Math
Imports VB = Microsoft.VisualBasic
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

#Region "Export XML"
    ''' <summary>
    ''' strVar is added in front of the element names in the XPath queries and removed from every
    ''' node name before matching, so the same name cases work for any prefix that nsmgr resolves.
    ''' Both documents are passed ByRef but are only read here.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, any statement that raises an error is skipped and execution continues at
        ' the next one. A malformed node or a failing cell write therefore leaves that cell
        ' unchanged and does not stop the import.
        On Error Resume Next
        Dim i As Integer
        Dim nodename As String
        Dim nodeIndex As Integer
        Dim childIndex As Integer
        ' i is the grid column for every write in both schedules. It stays 2, so each import
        ' overwrites the same column.
        i = 2
        Dim hdnode As XmlNode
        Dim nd As XmlNode
        ' The "//" query searches the whole document and returns only the first ScheduleDEP match.
        ' If there is none, the DEP part is skipped and control falls through to the capital-gains
        ' part.
        hdnode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        If hdnode IsNot Nothing Then
            If hdnode.HasChildNodes Then
                For nodeIndex = 0 To hdnode.ChildNodes.Count - 1
                    nd = hdnode.ChildNodes(nodeIndex)
                    If nd IsNot Nothing Then
                        ' Replace removes every occurrence of strVar in the name, not only a
                        ' leading one. Children with any other name than SummaryFromDeprSch are
                        ' ignored.
                        nodename = nd.Name.Replace(strVar, "")
                        Select Case nodename
                            Case "SummaryFromDeprSch"
                                If nd.HasChildNodes Then
                                    Dim nxd As XmlNode
                                    For childIndex = 0 To nd.ChildNodes.Count - 1
                                        nxd = nd.ChildNodes(childIndex)
                                        If nxd IsNot Nothing Then
                                            nodename = nxd.Name.Replace(strVar, "")
                                            Select Case nodename
                                                ' Plant and machinery block totals go to rows 1 to 4
                                                ' of the DEP grid.
                                                Case "PlantMachinerySummary"
                                                    Dim j As Integer
                                                    Dim xchildName As String
                                                    For j = 0 To nxd.ChildNodes.Count - 1
                                                        xchildName = nxd.ChildNodes(j).Name.Replace(strVar, "")
                                                        Select Case xchildName
                                                            Case "DeprBlockTot15Percent"
                                                                ' Val reads the leading numeric part of the text.
                                                                ' For example, "125000" gives 125000, "12abc" gives
                                                                ' 12, and an empty element gives 0.
                                                                sprDEP_Sheet1.Cells(1, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "DeprBlockTot30Percent"
                                                                sprDEP_Sheet1.Cells(2, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(3, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "TotPlntMach"
                                                                sprDEP_Sheet1.Cells(4, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        End Select
                                                    Next
                                                ' Building block totals go to rows 6 to 9. The leaf
                                                ' name DeprBlockTot40Percent appears under both
                                                ' groups, so the enclosing group alone decides
                                                ' whether it lands in row 3 or row 8.
                                                Case "BuildingSummary"
                                                    Dim j As Integer
                                                    Dim xchildName As String
                                                    For j = 0 To nxd.ChildNodes.Count - 1
                                                        xchildName = nxd.ChildNodes(j).Name.Replace(strVar, "")
                                                        Select Case xchildName
                                                            Case "DeprBlockTot5Percent"
                                                                sprDEP_Sheet1.Cells(6, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "DeprBlockTot10Percent"
                                                                sprDEP_Sheet1.Cells(7, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(8, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                            Case "TotBuildng"
                                                                sprDEP_Sheet1.Cells(9, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        End Select
                                                    Next
                                                Case "FurnitureSummary"
                                                    ' These single-value summaries read the whole
                                                    ' element's InnerText. If the element has child
                                                    ' elements, their text is joined together, and Val
                                                    ' then takes only the leading number of the joined
                                                    ' string.
                                                    sprDEP_Sheet1.Cells(10, i).Value = Val(nxd.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(11, i).Value = Val(nxd.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(12, i).Value = Val(nxd.InnerText)
                                                Case "TotalDepreciation"
                                                    sprDEP_Sheet1.Cells(13, i).Value = Val(nxd.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
        'For Capital Gains
        i = 2
        ' The capital-gains pass repeats the same walk against ScheduleDCG and the DCG grid. If
        ' that element is absent, the sub returns at once, and the DEP values written above stay
        ' in place.
        hdnode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        If hdnode Is Nothing Then
            Exit Sub
        End If
        If hdnode.HasChildNodes Then
            For nodeIndex = 0 To hdnode.ChildNodes.Count - 1
                nd = hdnode.ChildNodes(nodeIndex)
                If nd IsNot Nothing Then
                    nodename = nd.Name.Replace(strVar, "")
                    Select Case nodename
                        ' Only the outer groups carry the CG suffix here. The leaf names and row
                        ' numbers match the DEP pass.
                        Case "SummaryFromDeprSchCG"
                            If nd.HasChildNodes Then
                                Dim nxd As XmlNode
                                For childIndex = 0 To nd.ChildNodes.Count - 1
                                    nxd = nd.ChildNodes(childIndex)
                                    If nxd IsNot Nothing Then
                                        nodename = nxd.Name.Replace(strVar, "")
                                        Select Case nodename
                                            Case "PlantMachinerySummaryCG"
                                                Dim j As Integer
                                                Dim xchildName As String
                                                For j = 0 To nxd.ChildNodes.Count - 1
                                                    xchildName = nxd.ChildNodes(j).Name.Replace(strVar, "")
                                                    Select Case xchildName
                                                        ' Plant and machinery totals for capital gains go to
                                                        ' rows 1 to 4 of the DCG grid, each converted
                                                        ' through Val.
                                                        Case "DeprBlockTot15Percent"
                                                            sprDCG_Sheet1.Cells(1, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "DeprBlockTot30Percent"
                                                            sprDCG_Sheet1.Cells(2, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(3, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "TotPlntMach"
                                                            sprDCG_Sheet1.Cells(4, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                    End Select
                                                Next
                                            ' Building totals for capital gains go to rows 6 to 9,
                                            ' again keyed by the parent group.
                                            Case "BuildingSummaryCG"
                                                Dim j As Integer
                                                Dim xchildName As String
                                                For j = 0 To nxd.ChildNodes.Count - 1
                                                    xchildName = nxd.ChildNodes(j).Name.Replace(strVar, "")
                                                    Select Case xchildName
                                                        Case "DeprBlockTot5Percent"
                                                            sprDCG_Sheet1.Cells(6, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "DeprBlockTot10Percent"
                                                            sprDCG_Sheet1.Cells(7, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(8, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                        Case "TotBuildng"
                                                            sprDCG_Sheet1.Cells(9, i).Value = Val(nxd.ChildNodes(j).InnerText)
                                                    End Select
                                                Next
                                            Case "FurnitureSummary"
                                                ' These four rows receive the element text as a
                                                ' string with no Val step. An empty element
                                                ' therefore puts an empty string in the cell rather
                                                ' than 0.
                                                sprDCG_Sheet1.Cells(10, i).Value = nxd.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(11, i).Value = nxd.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(12, i).Value = nxd.InnerText
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(13, i).Value = nxd.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
End Class
