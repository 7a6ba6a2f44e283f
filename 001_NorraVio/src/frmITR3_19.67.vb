' Copies capital-gains data from a loaded XML document into this form. One routine finds two
' schedule nodes by XPath and writes each detail record into a row of a spreadsheet grid. The
' other appends one deduction row to one of eight DataTables, chosen by a tag. Both strip the
' prefix text in strVar from element names and then map each name to a fixed column. Grid cells
' are filled first and each grid's change handler is called afterwards. Deduction rows also take
' the form-level intAssesseeNo and strAY values.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

#Region "Import From Excel/Utility"

    ''' <summary>
    ''' strVar is used twice: it is joined into the XPath and removed from every element name before
    ''' matching. With strVar "p:" and RootNodeName "Schedule112A", the query is "//p:Schedule112A"
    ''' and a child named "p:ISINCode" matches "ISINCode". Existing grid rows are overwritten in
    ''' place and never cleared, so rows beyond the imported count keep their old contents.
    ''' </summary>
    Private Sub ImportSchedule112A_115AD(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim RootNode As System.Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode IsNot Nothing Then
            If RootNode.HasChildNodes Then
                ' The grid row index is the child's position under the root, so a child that is
                ' not Schedule112ADtls still uses up a row index and leaves that row untouched.
                For intRowChild As Integer = 0 To RootNode.ChildNodes.Count - 1
                    Dim Node As System.Xml.XmlNode = RootNode.ChildNodes(intRowChild)
                    ' The index rises by one per pass, so adding a single row whenever it reaches
                    ' RowCount keeps every write in range. A sheet with 2 rows and 3 children
                    ' grows to 3 rows on the third pass.
                    If intRowChild >= sprCG112A_Sheet1.RowCount Then
                        sprCG112A_Sheet1.RowCount += 1
                    End If
                    If Node IsNot Nothing Then
                        Dim nodeName As String = Node.Name.Replace(strVar, "")
                        Select Case nodeName
                            Case "Schedule112ADtls"
                                If Node.HasChildNodes Then
                                    For intNodeChild As Integer = 0 To Node.ChildNodes.Count - 1
                                        Dim ChildNode As System.Xml.XmlNode = Node.ChildNodes(intNodeChild)
                                        If ChildNode IsNot Nothing Then
                                            Select Case ChildNode.Name.Replace(strVar, "")
                                                ' The ISIN and name columns (0 and 1) are set
                                                ' through Text. Columns 2 to 14 get the raw
                                                ' InnerText string through Value. Elements with
                                                ' other names are ignored.
                                                Case "ISINCode" : sprCG112A_Sheet1.Cells(intRowChild, 0).Text = ChildNode.InnerText
                                                Case "ShareUnitName" : sprCG112A_Sheet1.Cells(intRowChild, 1).Text = ChildNode.InnerText
                                                Case "NumSharesUnits" : sprCG112A_Sheet1.Cells(intRowChild, 2).Value = ChildNode.InnerText
                                                Case "SalePricePerShareUnit" : sprCG112A_Sheet1.Cells(intRowChild, 3).Value = ChildNode.InnerText
                                                Case "TotSaleValue" : sprCG112A_Sheet1.Cells(intRowChild, 4).Value = ChildNode.InnerText
                                                Case "CostAcqWithoutIndx" : sprCG112A_Sheet1.Cells(intRowChild, 5).Value = ChildNode.InnerText
                                                Case "AcquisitionCost" : sprCG112A_Sheet1.Cells(intRowChild, 6).Value = ChildNode.InnerText
                                                Case "LTCGBeforelowerB1B2" : sprCG112A_Sheet1.Cells(intRowChild, 7).Value = ChildNode.InnerText
                                                Case "FairMktValuePerShareunit" : sprCG112A_Sheet1.Cells(intRowChild, 8).Value = ChildNode.InnerText
                                                Case "TotFairMktValueCapAst" : sprCG112A_Sheet1.Cells(intRowChild, 9).Value = ChildNode.InnerText
                                                Case "FullValueConsdr" : sprCG112A_Sheet1.Cells(intRowChild, 10).Value = ChildNode.InnerText
                                                Case "CostImprvWithoutIndx" : sprCG112A_Sheet1.Cells(intRowChild, 11).Value = ChildNode.InnerText
                                                Case "ExpExclCnctTransfer" : sprCG112A_Sheet1.Cells(intRowChild, 12).Value = ChildNode.InnerText
                                                Case "TotalDeductions" : sprCG112A_Sheet1.Cells(intRowChild, 13).Value = ChildNode.InnerText
                                                Case "Balance" : sprCG112A_Sheet1.Cells(intRowChild, 14).Value = ChildNode.InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
            ' The handler runs only when the 112A root node exists, even if that node is empty. It
            ' is called with Nothing for both sender and arguments.
            sprCG112A_Change(Nothing, Nothing)
        End If

        ' This lookup uses the fixed name "Schedule115AD", so RootNodeName affects only the first
        ' grid.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule115AD", nsmgr)
        If RootNode Is Nothing Then
            ' When the 115AD node is missing, the routine returns before sprCG115AD_Change, and
            ' that grid's handler is not called.
            Return
        End If

        If RootNode.HasChildNodes Then
            For intRowChild As Integer = 0 To RootNode.ChildNodes.Count - 1
                Dim Node As System.Xml.XmlNode = RootNode.ChildNodes(intRowChild)
                ' The same one-row growth rule applies here, keyed to each child's position under
                ' Schedule115AD.
                If intRowChild >= sprCG115AD_Sheet1.RowCount Then
                    sprCG115AD_Sheet1.RowCount += 1
                End If
                If Node IsNot Nothing Then
                    Dim nodeName As String = Node.Name.Replace(strVar, "")
                    Select Case nodeName
                        Case "Schedule115ADDtls"
                            If Node.HasChildNodes Then
                                For intNodeChild As Integer = 0 To Node.ChildNodes.Count - 1
                                    Dim ChildNode As System.Xml.XmlNode = Node.ChildNodes(intNodeChild)
                                    If ChildNode IsNot Nothing Then
                                        Select Case ChildNode.Name.Replace(strVar, "")
                                            ' The column layout is identical to the 112A grid: 0
                                            ' and 1 by Text, 2 to 14 by Value.
                                            Case "ISINCode" : sprCG115AD_Sheet1.Cells(intRowChild, 0).Text = ChildNode.InnerText
                                            Case "ShareUnitName" : sprCG115AD_Sheet1.Cells(intRowChild, 1).Text = ChildNode.InnerText
                                            Case "NumSharesUnits" : sprCG115AD_Sheet1.Cells(intRowChild, 2).Value = ChildNode.InnerText
                                            Case "SalePricePerShareUnit" : sprCG115AD_Sheet1.Cells(intRowChild, 3).Value = ChildNode.InnerText
                                            Case "TotSaleValue" : sprCG115AD_Sheet1.Cells(intRowChild, 4).Value = ChildNode.InnerText
                                            Case "CostAcqWithoutIndx" : sprCG115AD_Sheet1.Cells(intRowChild, 5).Value = ChildNode.InnerText
                                            Case "AcquisitionCost" : sprCG115AD_Sheet1.Cells(intRowChild, 6).Value = ChildNode.InnerText
                                            Case "LTCGBeforelowerB1B2" : sprCG115AD_Sheet1.Cells(intRowChild, 7).Value = ChildNode.InnerText
                                            Case "FairMktValuePerShareunit" : sprCG115AD_Sheet1.Cells(intRowChild, 8).Value = ChildNode.InnerText
                                            Case "TotFairMktValueCapAst" : sprCG115AD_Sheet1.Cells(intRowChild, 9).Value = ChildNode.InnerText
                                            Case "FullValueConsdr" : sprCG115AD_Sheet1.Cells(intRowChild, 10).Value = ChildNode.InnerText
                                            Case "CostImprvWithoutIndx" : sprCG115AD_Sheet1.Cells(intRowChild, 11).Value = ChildNode.InnerText
                                            Case "ExpExclCnctTransfer" : sprCG115AD_Sheet1.Cells(intRowChild, 12).Value = ChildNode.InnerText
                                            Case "TotalDeductions" : sprCG115AD_Sheet1.Cells(intRowChild, 13).Value = ChildNode.InnerText
                                            Case "Balance" : sprCG115AD_Sheet1.Cells(intRowChild, 14).Value = ChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' This is reached only when the Schedule115AD node exists.
        sprCG115AD_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Each call builds at most one row from the direct children of RootNode and adds it to the
    ''' table that strTag selects. strTag must be one of the eight tags listed below. For any other
    ''' tag drNew stays Nothing and the assignments that follow cannot succeed.
    ''' </summary>
    Private Sub ImportCGDeduction(ByVal strTag As String, ByVal strVar As String, ByVal RootNode As XmlNode)
        Dim drNew As DataRow = Nothing
        ' A missing node returns at once, and a node with no children adds nothing.
        If RootNode Is Nothing Then
            Return
        End If
        If RootNode.HasChildNodes Then
            Select Case strTag
                Case "LTCG_2dDed" : drNew = dtLTCG_2dDed.NewRow
                Case "LTCG_3dDed" : drNew = dtLTCG_3dDed.NewRow
                Case "LTCG_4dDed" : drNew = dtLTCG_4dDed.NewRow
                Case "LTCG_5eDed" : drNew = dtLTCG_5eDed.NewRow
                Case "LTCG_6bDed" : drNew = dtLTCG_6bDed.NewRow
                Case "LTCG_7dDed" : drNew = dtLTCG_7dDed.NewRow
                Case "LTCG_8eDed" : drNew = dtLTCG_8eDed.NewRow
                Case "LTCG_10dDed" : drNew = dtLTCG_10dDed.NewRow
            End Select

            ' AssesseeNo, AY and Description are filled before the XML values. Description stores
            ' the tag itself, so a row records which deduction it came from.
            drNew("AssesseeNo") = intAssesseeNo
            drNew("AY") = strAY
            drNew("Description") = strTag

            Dim childnode As XmlNode
            For intchild As Integer = 0 To RootNode.ChildNodes.Count - 1
                childnode = RootNode.ChildNodes(intchild)
                If childnode IsNot Nothing Then
                    ' If ExemptionSecCode or ExemptionAmount appears more than once, the last one
                    ' wins. If one is absent, its column is left unset in the new row.
                    Select Case childnode.Name.Replace(strVar, "")
                        Case "ExemptionSecCode" : drNew("Col1") = childnode.InnerText
                        Case "ExemptionAmount" : drNew("Col2") = childnode.InnerText
                    End Select
                End If
            Next
            ' ITRType is set to the literal "ITR-3" on every row this routine creates.
            drNew("ITRType") = "ITR-3"

            ' This Select must list the same tags as the one that created the row, so the row is
            ' added to the table whose NewRow built it.
            Select Case strTag
                Case "LTCG_2dDed" : dtLTCG_2dDed.Rows.Add(drNew)
                Case "LTCG_3dDed" : dtLTCG_3dDed.Rows.Add(drNew)
                Case "LTCG_4dDed" : dtLTCG_4dDed.Rows.Add(drNew)
                Case "LTCG_5eDed" : dtLTCG_5eDed.Rows.Add(drNew)
                Case "LTCG_6bDed" : dtLTCG_6bDed.Rows.Add(drNew)
                Case "LTCG_7dDed" : dtLTCG_7dDed.Rows.Add(drNew)
                Case "LTCG_8eDed" : dtLTCG_8eDed.Rows.Add(drNew)
                Case "LTCG_10dDed" : dtLTCG_10dDed.Rows.Add(drNew)
            End Select
        End If
    End Sub

#End Region
End Class
