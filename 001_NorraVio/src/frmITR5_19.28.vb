' Loads depreciation schedule summaries from an XML document into two grids on the form.
' ImportScheduleDEP_DCG first finds the ScheduleDEP element and copies each recognised total from
' its SummaryFromDeprSch block into a fixed row of column 2 of sprDEP_Sheet1. It then does the
' same for ScheduleDCG into sprDCG_Sheet1. Element names are matched after removing strVar, so the
' caller must pass the same prefix that the XPath lookups and nsmgr use.
Imports System.Xml


Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form


#Region "Import Data"
    ''' <summary>
    ''' strVar is put in front of the element name in each XPath query and removed from each node
    ''' name before matching. With strVar "p:", the name "p:TotPlntMach" is matched as
    ''' "TotPlntMach". nsmgr has to resolve that prefix for SelectSingleNode.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as an unresolved prefix or a bad grid index, is ignored and
        ' execution goes on at the next statement, so the import never stops part way with an
        ' error.
        On Error Resume Next
        Dim i As Integer
        ' Every value goes into column 2. The row number alone tells which total a cell holds.
        Dim n As Integer = 2
        Dim xNode, mNode As XmlNode
        ' Only the first ScheduleDEP element in the document is read.
        xNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        ' When ScheduleDEP is missing, nothing is written to sprDEP_Sheet1 and control still falls
        ' through to the DCG import below.
        If xNode Is Nothing Then
        Else
            If xNode.HasChildNodes Then
                For i = 0 To xNode.ChildNodes.Count - 1
                    mNode = xNode.ChildNodes(i)
                    If Not mNode Is Nothing Then
                        ' Only the SummaryFromDeprSch child is used, and all other children of
                        ' ScheduleDEP are ignored.
                        Select Case mNode.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If mNode.HasChildNodes Then
                                    Dim nNode As XmlNode
                                    For j As Integer = 0 To mNode.ChildNodes.Count - 1
                                        nNode = mNode.ChildNodes(j)
                                        If Not nNode Is Nothing Then
                                            ' The grid is laid out as rows 1 to 4 for plant and
                                            ' machinery blocks, rows 6 to 9 for building blocks
                                            ' and rows 10 to 13 for single totals. Row 5 is not
                                            ' written.
                                            Select Case nNode.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"
                                                    For k = 0 To nNode.ChildNodes.Count - 1
                                                        ' The same leaf name can appear under different
                                                        ' parents. DeprBlockTot40Percent lands in row 3
                                                        ' under PlantMachinerySummary and in row 8 under
                                                        ' BuildingSummary, because the outer Select decides
                                                        ' the row group.
                                                        Select Case nNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot15Percent"
                                                                ' Val reads the leading number of the text and gives
                                                                ' 0 for empty or non-numeric text. For example,
                                                                ' "250000" becomes 250000 and "" becomes 0.
                                                                sprDEP_Sheet1.Cells(1, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "DeprBlockTot30Percent"
                                                                sprDEP_Sheet1.Cells(2, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(3, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "TotPlntMach"
                                                                sprDEP_Sheet1.Cells(4, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                Case "BuildingSummary"
                                                    For k = 0 To nNode.ChildNodes.Count - 1
                                                        Select Case nNode.ChildNodes(k).Name.Replace(strVar, "")
                                                            Case "DeprBlockTot5Percent"
                                                                sprDEP_Sheet1.Cells(6, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "DeprBlockTot10Percent"
                                                                sprDEP_Sheet1.Cells(7, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "DeprBlockTot40Percent"
                                                                sprDEP_Sheet1.Cells(8, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                            Case "TotBuildng"
                                                                sprDEP_Sheet1.Cells(9, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        End Select
                                                    Next
                                                Case "FurnitureSummary"
                                                    ' These totals take the InnerText of the whole
                                                    ' element. If the element has child elements, their
                                                    ' texts are joined together before Val parses the
                                                    ' result.
                                                    sprDEP_Sheet1.Cells(10, n).Value = Val(nNode.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(11, n).Value = Val(nNode.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(12, n).Value = Val(nNode.InnerText)
                                                Case "TotalDepreciation"
                                                    ' Leaf names that are not listed in a Select are
                                                    ' skipped, so the matching cell keeps whatever value
                                                    ' it already had.
                                                    sprDEP_Sheet1.Cells(13, n).Value = Val(nNode.InnerText)

                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        '-----------------------------------DCG
        n = 2
        ' The column resets to 2 so the DCG grid uses the same column as the DEP grid.
        xNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' A missing ScheduleDCG ends the import here, after any DEP values have already been
        ' written.
        If xNode Is Nothing Then Exit Sub
        If xNode.HasChildNodes Then
            For i = 0 To xNode.ChildNodes.Count - 1
                mNode = xNode.ChildNodes(i)
                If Not mNode Is Nothing Then
                    Select Case mNode.Name.Replace(strVar, "")
                        ' The summary, plant and building element names in the DCG schedule carry
                        ' a CG suffix. The furniture, intangible, ships and total element names
                        ' further down do not.
                        Case "SummaryFromDeprSchCG"
                            If mNode.HasChildNodes Then
                                Dim nNode As XmlNode
                                For j As Integer = 0 To mNode.ChildNodes.Count - 1
                                    nNode = mNode.ChildNodes(j)
                                    If Not nNode Is Nothing Then
                                        Select Case nNode.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                For k = 0 To nNode.ChildNodes.Count - 1
                                                    Select Case nNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot15Percent"
                                                            ' The row mapping matches the DEP grid exactly, so a
                                                            ' given total sits in the same row in both grids.
                                                            sprDCG_Sheet1.Cells(1, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "DeprBlockTot30Percent"
                                                            sprDCG_Sheet1.Cells(2, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(3, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "TotPlntMach"
                                                            sprDCG_Sheet1.Cells(4, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                    End Select
                                                Next
                                            Case "BuildingSummaryCG"
                                                For k = 0 To nNode.ChildNodes.Count - 1
                                                    Select Case nNode.ChildNodes(k).Name.Replace(strVar, "")
                                                        Case "DeprBlockTot5Percent"
                                                            sprDCG_Sheet1.Cells(6, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "DeprBlockTot10Percent"
                                                            sprDCG_Sheet1.Cells(7, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "DeprBlockTot40Percent"
                                                            sprDCG_Sheet1.Cells(8, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                        Case "TotBuildng"
                                                            sprDCG_Sheet1.Cells(9, n).Value = Val(nNode.ChildNodes(k).InnerText)
                                                    End Select
                                                Next
                                            Case "FurnitureSummary"
                                                ' Unlike the DEP branch, these four cells receive
                                                ' the raw InnerText string without Val. An empty
                                                ' element therefore leaves an empty string in the
                                                ' cell rather than 0.
                                                sprDCG_Sheet1.Cells(10, n).Value = nNode.InnerText
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(11, n).Value = nNode.InnerText
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(12, n).Value = nNode.InnerText
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(13, n).Value = nNode.InnerText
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
