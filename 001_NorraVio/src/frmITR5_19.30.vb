' Copies rows from two XML sections into two grid sheets and copies a code/amount pair into a
' given grid row. The section import finds each root element by XPath and treats each child as a
' row, using the child's position as the row index. It then maps each grandchild to a fixed column
' by its element name, and the grid's change handler runs afterwards so that the grid can react to
' the new values. ImportCGDeduction is a separate helper that reads two named children of a node
' into columns 0 and 1 of one row.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class frmITR5_19
	Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar goes in front of RootNodeName in the XPath, which nsmgr resolves. It is also stripped
    ''' from every node Name before matching, so with strVar "x:" the element "x:ISINCode" matches
    ''' "ISINCode". The 112A part is skipped when its root is missing, but the 115AD part still
    ''' runs.
    ''' </summary>
    Private Sub ImportSchedule112A_115AD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim NodeRoot, NodeInner As Xml.XmlNode
        Dim i As Integer
        ' SelectSingleNode with "//" returns the first matching element anywhere in the document;
        ' later elements with the same name are ignored.
        NodeRoot = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If Not NodeRoot Is Nothing Then
            If NodeRoot.HasChildNodes Then
                ' Every child uses up a row index, whatever its name. A child that is not
                ' Schedule112ADtls leaves its row unchanged, so the data rows stay aligned with
                ' the child positions.
                For i = 0 To NodeRoot.ChildNodes.Count - 1
                    NodeInner = NodeRoot.ChildNodes(i)
                    ' i rises by one per child, so adding a single row whenever i reaches RowCount
                    ' keeps row i in range. Existing rows are overwritten cell by cell and the
                    ' sheet is never shrunk.
                    If i >= sprCG112A_Sheet1.RowCount Then
                        sprCG112A_Sheet1.RowCount += 1
                    End If

                    If Not NodeInner Is Nothing Then
                        Dim strName As String = NodeInner.Name.Replace(strVar, "")
                        Select Case strName
                            Case "Schedule112ADtls"
                                Dim InnerNode As XmlNode
                                If NodeInner.HasChildNodes Then
                                    For j = 0 To NodeInner.ChildNodes.Count - 1
                                        InnerNode = NodeInner.ChildNodes(j)
                                        ' Grandchild names not listed below are ignored. If a name
                                        ' repeats, the later element overwrites the same cell.
                                        If InnerNode Is Nothing = False Then
                                            Select Case InnerNode.Name.Replace(strVar, "")
                                                Case "ISINCode"
                                                    ' Columns 0 and 1 keep the raw string as Text. The
                                                    ' numeric columns receive the same string through
                                                    ' Value, so the cell type of each column decides how
                                                    ' it is stored.
                                                    sprCG112A_Sheet1.Cells(i, 0).Text = InnerNode.InnerText
                                                Case "ShareUnitName"
                                                    sprCG112A_Sheet1.Cells(i, 1).Text = InnerNode.InnerText
                                                Case "NumSharesUnits"
                                                    sprCG112A_Sheet1.Cells(i, 2).Value = InnerNode.InnerText
                                                Case "SalePricePerShareUnit"
                                                    sprCG112A_Sheet1.Cells(i, 3).Value = InnerNode.InnerText
                                                Case "TotSaleValue"
                                                    sprCG112A_Sheet1.Cells(i, 4).Value = InnerNode.InnerText
                                                Case "CostAcqWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 5).Value = InnerNode.InnerText
                                                Case "AcquisitionCost"
                                                    sprCG112A_Sheet1.Cells(i, 6).Value = InnerNode.InnerText
                                                Case "LTCGBeforelowerB1B2"
                                                    sprCG112A_Sheet1.Cells(i, 7).Value = InnerNode.InnerText
                                                Case "FairMktValuePerShareunit"
                                                    sprCG112A_Sheet1.Cells(i, 8).Value = InnerNode.InnerText
                                                Case "TotFairMktValueCapAst"
                                                    sprCG112A_Sheet1.Cells(i, 9).Value = InnerNode.InnerText
                                                Case "FullValueConsdr"
                                                    sprCG112A_Sheet1.Cells(i, 10).Value = InnerNode.InnerText
                                                Case "CostImprvWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 11).Value = InnerNode.InnerText
                                                Case "ExpExclCnctTransfer"
                                                    sprCG112A_Sheet1.Cells(i, 12).Value = InnerNode.InnerText
                                                Case "TotalDeductions"
                                                    sprCG112A_Sheet1.Cells(i, 13).Value = InnerNode.InnerText
                                                Case "Balance"
                                                    sprCG112A_Sheet1.Cells(i, 14).Value = InnerNode.InnerText
                                            End Select


                                        End If
                                    Next
                                End If
                        End Select
                    End If

                Next
            End If
            ' This runs only when the 112A root exists, even if it has no children. Nothing is
            ' passed for sender and event args, so the handler must not use them.
            sprCG112A_Change(Nothing, Nothing)
        End If
        'Schedule 115AD 
        NodeRoot = XmlDoc.SelectSingleNode("//" & strVar & "Schedule115AD", nsmgr)
        ' A missing 115AD section leaves the method early, so sprCG115AD_Change is not called in
        ' that case.
        If NodeRoot Is Nothing Then
            Exit Sub
        End If
        If NodeRoot.HasChildNodes Then
            ' The row indexing and growth work the same way as for 112A: one row per child
            ' position, and the sheet grows by one row when needed.
            For i = 0 To NodeRoot.ChildNodes.Count - 1
                NodeInner = NodeRoot.ChildNodes(i)
                If i >= sprCG115AD_Sheet1.RowCount Then
                    sprCG115AD_Sheet1.RowCount += 1
                End If

                If Not NodeInner Is Nothing Then
                    Dim strName As String = NodeInner.Name.Replace(strVar, "")
                    Select Case strName
                        Case "Schedule115ADDtls"
                            Dim InnerNode As XmlNode
                            If NodeInner.HasChildNodes Then
                                For j = 0 To NodeInner.ChildNodes.Count - 1
                                    InnerNode = NodeInner.ChildNodes(j)
                                    If InnerNode Is Nothing = False Then
                                        ' The element names map to the same fifteen columns as in
                                        ' 112A, in the same order.
                                        Select Case InnerNode.Name.Replace(strVar, "")
                                            Case "ISINCode"
                                                sprCG115AD_Sheet1.Cells(i, 0).Text = InnerNode.InnerText
                                            Case "ShareUnitName"
                                                sprCG115AD_Sheet1.Cells(i, 1).Text = InnerNode.InnerText
                                            Case "NumSharesUnits"
                                                sprCG115AD_Sheet1.Cells(i, 2).Value = InnerNode.InnerText
                                            Case "SalePricePerShareUnit"
                                                sprCG115AD_Sheet1.Cells(i, 3).Value = InnerNode.InnerText
                                            Case "TotSaleValue"
                                                sprCG115AD_Sheet1.Cells(i, 4).Value = InnerNode.InnerText
                                            Case "CostAcqWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 5).Value = InnerNode.InnerText
                                            Case "AcquisitionCost"
                                                sprCG115AD_Sheet1.Cells(i, 6).Value = InnerNode.InnerText
                                            Case "LTCGBeforelowerB1B2"
                                                sprCG115AD_Sheet1.Cells(i, 7).Value = InnerNode.InnerText
                                            Case "FairMktValuePerShareunit"
                                                sprCG115AD_Sheet1.Cells(i, 8).Value = InnerNode.InnerText
                                            Case "TotFairMktValueCapAst"
                                                sprCG115AD_Sheet1.Cells(i, 9).Value = InnerNode.InnerText
                                            Case "FullValueConsdr"
                                                sprCG115AD_Sheet1.Cells(i, 10).Value = InnerNode.InnerText
                                            Case "CostImprvWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 11).Value = InnerNode.InnerText
                                            Case "ExpExclCnctTransfer"
                                                sprCG115AD_Sheet1.Cells(i, 12).Value = InnerNode.InnerText
                                            Case "TotalDeductions"
                                                sprCG115AD_Sheet1.Cells(i, 13).Value = InnerNode.InnerText
                                            Case "Balance"
                                                sprCG115AD_Sheet1.Cells(i, 14).Value = InnerNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' This runs whenever the 115AD root exists, including when the root is empty, so the
        ' handler sees the grid after the import.
        sprCG115AD_Change(Nothing, Nothing)
    End Sub


    ''' <summary>
    ''' Only the direct children of RootNode are scanned. ExemptionSecCode goes to column 0 and
    ''' ExemptionAmount to column 1 of the given Row, both as Text. Any other child is ignored, and
    ''' a repeated name overwrites the earlier value.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer, ByVal strVar As String, ByVal RootNode As XmlNode)
        Dim NodeInner As Xml.XmlNode
        Dim i As Integer
        ' With Resume Next, a failing assignment such as a Row outside the sheet is skipped
        ' silently and the loop goes on with the next child. The caller gets no error.
        On Error Resume Next
        ' A Nothing root leaves the row unchanged.
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For i = 0 To RootNode.ChildNodes.Count - 1
                NodeInner = RootNode.ChildNodes(i)
                If Not NodeInner Is Nothing Then
                    Select Case NodeInner.Name.Replace(strVar, "")
                        Case "ExemptionSecCode"
                            spread.Cells(Row, 0).Text = NodeInner.InnerText
                        Case "ExemptionAmount"
                            spread.Cells(Row, 1).Text = NodeInner.InnerText
                    End Select
                End If
            Next i
        End If
    End Sub
End Class
