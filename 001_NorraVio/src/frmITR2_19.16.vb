' Reads values from an XML return document into this form's grids and tables. The first method
' fills two spreadsheet sheets, one row per child of the Schedule112A-style root and of the
' Schedule115AD root, growing each sheet as needed and then running that sheet's change handler.
' The second method builds one DataRow for a named deduction tag from its exemption code and
' amount, then appends it to the DataTable chosen by that tag. Both methods strip the namespace
' prefix strVar from node names before matching, so the prefix passed in must be the one used in
' the document. The namespace manager must resolve that prefix for the XPath lookups to find
' anything.
Imports FarPoint.Win.Spread
Imports System.Xml

Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCG112A_Sheet1 from the root named by RootNodeName, then sprCG115AD_Sheet1 from
    ''' Schedule115AD. The two halves are independent: a missing first root skips only the first
    ''' half.
    ''' </summary>
    Private Sub ImportSchedule112A_115AD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim RootNode As XmlNode
        Dim IDNode As XmlNode
        Dim IDNodeName As String
        Dim ChildNode As XmlNode
        Dim i As Integer
        Dim j As Integer
        Dim SheetName As SheetView
        ' The XPath is "//" plus prefix plus name, so with strVar "ns:" and RootNodeName
        ' "Schedule112A" it is "//ns:Schedule112A". This matches the first such element anywhere
        ' in the document, and only that one is read.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode Is Nothing Then
        Else
            If RootNode.HasChildNodes Then
                ' Child index i is used directly as the sheet row. A row is used for every child,
                ' whatever its name, so a non-detail child leaves its row unchanged but still
                ' advances the index.
                For i = 0 To RootNode.ChildNodes.Count - 1
                    ChildNode = RootNode.ChildNodes(i)
                    ' The sheet grows by one row only when the index reaches its end. For example,
                    ' a sheet with 3 rows gets a 4th row when i = 3. Rows beyond the last child
                    ' are never removed, so any older content in them stays.
                    If i >= sprCG112A_Sheet1.RowCount Then
                        SheetName = sprCG112A_Sheet1
                        SheetName.RowCount = SheetName.RowCount + 1
                    End If
                    If ChildNode Is Nothing Then
                    Else
                        ' Replace removes every occurrence of the prefix, not just a leading one.
                        ' With strVar "ns:", the name "ns:Schedule112ADtls" becomes
                        ' "Schedule112ADtls".
                        IDNodeName = ChildNode.Name.Replace(strVar, "")
                        Select Case IDNodeName
                            Case "Schedule112ADtls"
                                If ChildNode.HasChildNodes Then
                                    For j = 0 To ChildNode.ChildNodes.Count - 1
                                        IDNode = ChildNode.ChildNodes(j)
                                        If IDNode Is Nothing Then
                                        Else
                                            ' Each known field maps to a fixed column from 0 to
                                            ' 14. Unknown elements are ignored, and a repeated
                                            ' element overwrites the same cell.
                                            Select Case IDNode.Name.Replace(strVar, "")
                                                Case "ISINCode"
                                                    ' The code and name columns are set through Text.
                                                    ' The remaining columns get the raw string through
                                                    ' Value, leaving any conversion to the sheet's cell
                                                    ' types.
                                                    sprCG112A_Sheet1.Cells(i, 0).Text = IDNode.InnerText
                                                Case "ShareUnitName"
                                                    sprCG112A_Sheet1.Cells(i, 1).Text = IDNode.InnerText
                                                Case "NumSharesUnits"
                                                    sprCG112A_Sheet1.Cells(i, 2).Value = IDNode.InnerText
                                                Case "SalePricePerShareUnit"
                                                    sprCG112A_Sheet1.Cells(i, 3).Value = IDNode.InnerText
                                                Case "TotSaleValue"
                                                    sprCG112A_Sheet1.Cells(i, 4).Value = IDNode.InnerText
                                                Case "CostAcqWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 5).Value = IDNode.InnerText
                                                Case "AcquisitionCost"
                                                    sprCG112A_Sheet1.Cells(i, 6).Value = IDNode.InnerText
                                                Case "LTCGBeforelowerB1B2"
                                                    sprCG112A_Sheet1.Cells(i, 7).Value = IDNode.InnerText
                                                Case "FairMktValuePerShareunit"
                                                    sprCG112A_Sheet1.Cells(i, 8).Value = IDNode.InnerText
                                                Case "TotFairMktValueCapAst"
                                                    sprCG112A_Sheet1.Cells(i, 9).Value = IDNode.InnerText
                                                Case "FullValueConsdr"
                                                    sprCG112A_Sheet1.Cells(i, 10).Value = IDNode.InnerText
                                                Case "CostImprvWithoutIndx"
                                                    sprCG112A_Sheet1.Cells(i, 11).Value = IDNode.InnerText
                                                Case "ExpExclCnctTransfer"
                                                    sprCG112A_Sheet1.Cells(i, 12).Value = IDNode.InnerText
                                                Case "TotalDeductions"
                                                    sprCG112A_Sheet1.Cells(i, 13).Value = IDNode.InnerText
                                                Case "Balance"
                                                    sprCG112A_Sheet1.Cells(i, 14).Value = IDNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The change handler is run once after the whole sheet is filled, with no sender or
            ' event args. This happens only when the root was found.
            Call sprCG112A_Change(Nothing, Nothing)
        End If

        ' This lookup runs even when the first root was absent. It always uses the Schedule115AD
        ' name, not RootNodeName.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule115AD", nsmgr)
        ' With no Schedule115AD root the method returns here, so sprCG115AD_Change is not called.
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                ' This uses the same one-row-per-child indexing and growth rule as the first
                ' sheet.
                If i >= sprCG115AD_Sheet1.RowCount Then
                    SheetName = sprCG115AD_Sheet1
                    SheetName.RowCount = SheetName.RowCount + 1
                End If
                If ChildNode Is Nothing Then
                Else
                    IDNodeName = ChildNode.Name.Replace(strVar, "")
                    Select Case IDNodeName
                        Case "Schedule115ADDtls"
                            If ChildNode.HasChildNodes Then
                                For j = 0 To ChildNode.ChildNodes.Count - 1
                                    IDNode = ChildNode.ChildNodes(j)
                                    If IDNode Is Nothing Then
                                    Else
                                        ' The column layout matches the first sheet exactly, with
                                        ' field names mapped to columns 0 to 14.
                                        Select Case IDNode.Name.Replace(strVar, "")
                                            Case "ISINCode"
                                                sprCG115AD_Sheet1.Cells(i, 0).Text = IDNode.InnerText
                                            Case "ShareUnitName"
                                                sprCG115AD_Sheet1.Cells(i, 1).Text = IDNode.InnerText
                                            Case "NumSharesUnits"
                                                sprCG115AD_Sheet1.Cells(i, 2).Value = IDNode.InnerText
                                            Case "SalePricePerShareUnit"
                                                sprCG115AD_Sheet1.Cells(i, 3).Value = IDNode.InnerText
                                            Case "TotSaleValue"
                                                sprCG115AD_Sheet1.Cells(i, 4).Value = IDNode.InnerText
                                            Case "CostAcqWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 5).Value = IDNode.InnerText
                                            Case "AcquisitionCost"
                                                sprCG115AD_Sheet1.Cells(i, 6).Value = IDNode.InnerText
                                            Case "LTCGBeforelowerB1B2"
                                                sprCG115AD_Sheet1.Cells(i, 7).Value = IDNode.InnerText
                                            Case "FairMktValuePerShareunit"
                                                sprCG115AD_Sheet1.Cells(i, 8).Value = IDNode.InnerText
                                            Case "TotFairMktValueCapAst"
                                                sprCG115AD_Sheet1.Cells(i, 9).Value = IDNode.InnerText
                                            Case "FullValueConsdr"
                                                sprCG115AD_Sheet1.Cells(i, 10).Value = IDNode.InnerText
                                            Case "CostImprvWithoutIndx"
                                                sprCG115AD_Sheet1.Cells(i, 11).Value = IDNode.InnerText
                                            Case "ExpExclCnctTransfer"
                                                sprCG115AD_Sheet1.Cells(i, 12).Value = IDNode.InnerText
                                            Case "TotalDeductions"
                                                sprCG115AD_Sheet1.Cells(i, 13).Value = IDNode.InnerText
                                            Case "Balance"
                                                sprCG115AD_Sheet1.Cells(i, 14).Value = IDNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' This runs after the loop whether or not the root had children, so the handler sees the
        ' sheet even when nothing was imported.
        Call sprCG115AD_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Adds at most one row to the deduction table named by strTag. RootNode is the element holding
    ''' the exemption code and amount; a root with no children adds nothing.
    ''' </summary>
    Private Sub ImportCGDeduction(ByVal strTag As String, ByVal strVar As String, ByVal RootNode As XmlNode)
        Dim dr As DataRow = Nothing
        Dim ChildNode As XmlNode
        Dim i As Integer
        Dim ChildNodeName As String
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            ' NewRow gives a row with the table's schema that is not yet part of the table. It is
            ' attached only by the matching Rows.Add below.
            Select Case strTag
                Case "LTCG_2dDed"
                    dr = dtLTCG_2dDed.NewRow
                Case "LTCG_3dDed"
                    dr = dtLTCG_3dDed.NewRow
                Case "LTCG_4eDed"
                    dr = dtLTCG_4eDed.NewRow
                Case "LTCG_5bDed"
                    dr = dtLTCG_5bDed.NewRow
                Case "LTCG_6dDed"
                    dr = dtLTCG_6dDed.NewRow
                Case "LTCG_7eDed"
                    dr = dtLTCG_7eDed.NewRow
                Case "LTCG_9dDed"
                    dr = dtLTCG_9dDed.NewRow
            End Select
            ' Each row is keyed by the form's current assessee number and assessment year. The tag
            ' itself is stored as the description, so rows from different tags stay
            ' distinguishable.
            dr("AssesseeNo") = intAssesseeNo
            dr("AY") = strAY
            dr("Description") = strTag
            ' Only two child names are read. If either appears more than once, the last one's text
            ' is kept in its column.
            For i = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(i)
                If ChildNode Is Nothing Then
                Else
                    ChildNodeName = ChildNode.Name.Replace(strVar, "")
                    Select Case ChildNodeName
                        Case "ExemptionSecCode"
                            dr("Col1") = ChildNode.InnerText
                        Case "ExemptionAmount"
                            dr("Col2") = ChildNode.InnerText
                    End Select
                End If
            Next
            ' This is set after the loop so every imported deduction row carries the same return
            ' type, whatever the XML contains.
            dr("ITRType") = "ITR-2"
            ' The second Select must use the same tag cases as the first, so the row is added to
            ' the same table that created it.
            Select Case strTag
                Case "LTCG_2dDed"
                    dtLTCG_2dDed.Rows.Add(dr)
                Case "LTCG_3dDed"
                    dtLTCG_3dDed.Rows.Add(dr)
                Case "LTCG_4eDed"
                    dtLTCG_4eDed.Rows.Add(dr)
                Case "LTCG_5bDed"
                    dtLTCG_5bDed.Rows.Add(dr)
                Case "LTCG_6dDed"
                    dtLTCG_6dDed.Rows.Add(dr)
                Case "LTCG_7eDed"
                    dtLTCG_7eDed.Rows.Add(dr)
                Case "LTCG_9dDed"
                    dtLTCG_9dDed.Rows.Add(dr)
            End Select
        End If
    End Sub

End Class
