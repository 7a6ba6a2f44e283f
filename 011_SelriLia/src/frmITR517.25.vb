' Reads two depreciation summaries from a loaded XML document and copies their figures into fixed
' rows of two spreadsheet grids, sprDEP_Sheet1 and sprDCG_Sheet1. The routine finds the
' ScheduleDEP element, walks the children of its SummaryFromDeprSch element and writes each
' recognised summary into one column. It then does the same for ScheduleDCG. It relies on form
' state it does not set: XmlDoc must already hold the document, nsmgr must resolve any prefix used
' in the XPath, and strVar is removed from element names before they are matched.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Every value passes through Val, so text that does not start with a number becomes 0. An
    ''' empty element therefore writes 0 rather than leaving the cell untouched. Element names not
    ''' listed in a Case are ignored.
    ''' </summary>
    Private Sub ImportScheduleDEP_DCG()
        'import DEP
        On Error Resume Next
        ' Because of On Error Resume Next above, a failing statement is skipped and the next one
        ' runs. For example, a PlantMachinerySummary with only five children leaves rows 6 to 8
        ' unchanged when reading children 5 to 7 fails, and the routine still goes on to the DCG
        ' part.
        Dim col As Integer
        ' DEP values go into column 3 of their grid; the DCG part below resets this to 2.
        col = 3
        Dim Parent As XmlNode
        Dim NodeParent As XmlNode
        Dim Child As XmlNode
        ' The "//" XPath takes the first ScheduleDEP anywhere in the document. If none is found,
        ' the DEP part is skipped but DCG is still attempted.
        Parent = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDEP", nsmgr)
        If Not Parent Is Nothing Then
            If Parent.HasChildNodes = True Then
                For i As Integer = 0 To Parent.ChildNodes.Count - 1
                    NodeParent = Parent.ChildNodes(i)
                    If Not NodeParent Is Nothing Then
                        ' Names are compared after every occurrence of strVar is removed, so the
                        ' Case labels are written without it.
                        Select Case NodeParent.Name.Replace(strVar, "")
                            Case "SummaryFromDeprSch"
                                If NodeParent.HasChildNodes = True Then
                                    For ii As Integer = 0 To NodeParent.ChildNodes.Count - 1
                                        Child = NodeParent.ChildNodes(ii)
                                        If Not Child Is Nothing Then
                                            Select Case Child.Name.Replace(strVar, "")
                                                Case "PlantMachinerySummary"
                                                    ' Children are read by position, not by name: child
                                                    ' 0 goes to row 1, and so on through child 7 to row
                                                    ' 8. The element order in the XML therefore decides
                                                    ' which row gets which figure.
                                                    sprDEP_Sheet1.Cells(1, col).Value = Val(Child.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(2, col).Value = Val(Child.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(3, col).Value = Val(Child.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(4, col).Value = Val(Child.ChildNodes(3).InnerText)
                                                    sprDEP_Sheet1.Cells(5, col).Value = Val(Child.ChildNodes(4).InnerText)
                                                    sprDEP_Sheet1.Cells(6, col).Value = Val(Child.ChildNodes(5).InnerText)
                                                    sprDEP_Sheet1.Cells(7, col).Value = Val(Child.ChildNodes(6).InnerText)
                                                    sprDEP_Sheet1.Cells(8, col).Value = Val(Child.ChildNodes(7).InnerText)
                                                Case "BuildingSummary"
                                                    ' Building figures fill rows 10 to 13, so this
                                                    ' routine never writes row 9.
                                                    sprDEP_Sheet1.Cells(10, col).Value = Val(Child.ChildNodes(0).InnerText)
                                                    sprDEP_Sheet1.Cells(11, col).Value = Val(Child.ChildNodes(1).InnerText)
                                                    sprDEP_Sheet1.Cells(12, col).Value = Val(Child.ChildNodes(2).InnerText)
                                                    sprDEP_Sheet1.Cells(13, col).Value = Val(Child.ChildNodes(3).InnerText)
                                                Case "FurnitureSummary"
                                                    ' These summaries hold a single value each, so the
                                                    ' element's whole InnerText is parsed instead of its
                                                    ' children.
                                                    sprDEP_Sheet1.Cells(14, col).Value = Val(Child.InnerText)
                                                Case "IntangibleAssetSummary"
                                                    sprDEP_Sheet1.Cells(15, col).Value = Val(Child.InnerText)
                                                Case "ShipsSummary"
                                                    sprDEP_Sheet1.Cells(16, col).Value = Val(Child.InnerText)
                                                Case "TotalDepreciation"
                                                    ' The total is taken from the file as given, not
                                                    ' computed from the rows above.
                                                    sprDEP_Sheet1.Cells(17, col).Value = Val(Child.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        'import DCG
        col = 2
        ' The DCG part mirrors the DEP part, with the same row layout but column 2. The plant and
        ' building element names carry a CG suffix, while the four single-value names stay the
        ' same.
        Parent = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleDCG", nsmgr)
        ' A missing ScheduleDCG ends the import here, with any DEP rows already filled.
        If Parent Is Nothing Then Exit Sub
        If Parent.HasChildNodes = True Then
            For i As Integer = 0 To Parent.ChildNodes.Count - 1
                NodeParent = Parent.ChildNodes(i)
                If Not NodeParent Is Nothing Then
                    Select Case NodeParent.Name.Replace(strVar, "")
                        Case "SummaryFromDeprSchCG"
                            If NodeParent.HasChildNodes = True Then
                                For ii As Integer = 0 To NodeParent.ChildNodes.Count - 1
                                    Child = NodeParent.ChildNodes(ii)
                                    If Not Child Is Nothing Then
                                        Select Case Child.Name.Replace(strVar, "")
                                            Case "PlantMachinerySummaryCG"
                                                ' This uses the same positional mapping as the DEP
                                                ' plant rows, so the eighth child lands in row 8.
                                                sprDCG_Sheet1.Cells(1, col).Value = Val(Child.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(2, col).Value = Val(Child.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(3, col).Value = Val(Child.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(4, col).Value = Val(Child.ChildNodes(3).InnerText)
                                                sprDCG_Sheet1.Cells(5, col).Value = Val(Child.ChildNodes(4).InnerText)
                                                sprDCG_Sheet1.Cells(6, col).Value = Val(Child.ChildNodes(5).InnerText)
                                                sprDCG_Sheet1.Cells(7, col).Value = Val(Child.ChildNodes(6).InnerText)
                                                sprDCG_Sheet1.Cells(8, col).Value = Val(Child.ChildNodes(7).InnerText)
                                            Case "BuildingSummaryCG"
                                                sprDCG_Sheet1.Cells(10, col).Value = Val(Child.ChildNodes(0).InnerText)
                                                sprDCG_Sheet1.Cells(11, col).Value = Val(Child.ChildNodes(1).InnerText)
                                                sprDCG_Sheet1.Cells(12, col).Value = Val(Child.ChildNodes(2).InnerText)
                                                sprDCG_Sheet1.Cells(13, col).Value = Val(Child.ChildNodes(3).InnerText)
                                            Case "FurnitureSummary"
                                                sprDCG_Sheet1.Cells(14, col).Value = Val(Child.InnerText)
                                            Case "IntangibleAssetSummary"
                                                sprDCG_Sheet1.Cells(15, col).Value = Val(Child.InnerText)
                                            Case "ShipsSummary"
                                                sprDCG_Sheet1.Cells(16, col).Value = Val(Child.InnerText)
                                            Case "TotalDepreciation"
                                                sprDCG_Sheet1.Cells(17, col).Value = Val(Child.InnerText)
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
