' These routines copy values from a loaded XML return document into the form's spreadsheet grids
' and text boxes. Each one takes the document, a prefix string strVar, and a namespace manager
' that resolves that prefix. It finds a root element with a "//" descendant XPath query and walks
' that element's children by index. It removes strVar from each node name and matches the rest
' against fixed element names, and each name sends its InnerText to a set grid cell or text box.
' Every routine runs under On Error Resume Next, so a failing statement is skipped and the import
' goes on with the next one.
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography
Imports System.Xml.Serialization
Imports Microsoft.Office.Interop

Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the brought-forward/carried-forward loss grid. Each child of the root picks a row
    ''' index in Cnt, and that child's first grandchild supplies the column values for the row. The
    ''' rows run from the eighth previous year (row 0) to the previous year (row 7), followed by
    ''' four summary rows (8 to 11).
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ChildNode As XmlNode
        Dim ChildNode2 As XmlNode
        Dim Cnt As Integer
        ' A date that CDate cannot parse, or a missing child node, raises an error that is passed
        ' over here. The affected cell keeps whatever text it already had, and the loop moves on.
        On Error Resume Next
        ' If strVar is "x:" and RootNodeName is "ScheduleCFL", the query becomes
        ' "//x:ScheduleCFL". This finds the first matching element at any depth, and nsmgr must
        ' map "x" to the document's namespace.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode2 = ChildNode.ChildNodes(i)
                If Not ChildNode2 Is Nothing Then
                    ' Cnt is set only when a name matches. A child whose name is not listed keeps
                    ' the row chosen for the previous child, or row 0 if it comes first.
                    Select Case ChildNode2.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            Cnt = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            Cnt = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            Cnt = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            Cnt = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            Cnt = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            Cnt = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            Cnt = 6
                        Case "LossCFFromPrevYrToAY"
                            Cnt = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            Cnt = 8
                        Case "AdjTotBFLossInBFLA"
                            Cnt = 9
                        Case "CurrentAYloss"
                            Cnt = 10
                        Case "TotalLossCFSummary"
                            Cnt = 11
                    End Select
                    ' Only the first child of each year element is read, and it must be a
                    ' LossSummaryDetail or CarryFwdLossDetail wrapper. Any later children of the
                    ' year element are ignored.
                    Select Case ChildNode2.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If ChildNode2.ChildNodes(0).HasChildNodes Then
                                Dim ChildNode3 As XmlNode
                                For ii As Integer = 0 To ChildNode2.ChildNodes(0).ChildNodes.Count - 1
                                    ChildNode3 = ChildNode2.ChildNodes(0).ChildNodes(ii)
                                    If Not ChildNode3 Is Nothing Then
                                        ' Columns 1 to 8 hold the filing date and the seven loss
                                        ' heads, matched by element name and not by position, so
                                        ' the order of elements in the XML does not matter. Column
                                        ' 0 is not written here.
                                        Select Case ChildNode3.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' The text is parsed with CDate and rewritten as
                                                ' day/month/year. For example, "2019-07-31" becomes
                                                ' "31/07/2019".
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 1).Text = Format(CDate(ChildNode3.InnerText), "dd/MM/yyyy")
                                            Case "HPLossCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 2).Text = ChildNode3.InnerText
                                            Case "BusLossOthThanSpecLossCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 3).Text = ChildNode3.InnerText
                                            Case "LossFrmSpecBusCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 4).Text = ChildNode3.InnerText
                                            Case "LossFrmSpecifiedBusCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 5).Text = ChildNode3.InnerText
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 6).Text = ChildNode3.InnerText
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 7).Text = ChildNode3.InnerText
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(Cnt, 8).Text = ChildNode3.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Loads two separate sections: the unabsorbed depreciation/allowance schedule, then the ICDS
    ''' schedule. If the first section is missing, the ICDS part still runs. If the ICDS section is
    ''' missing, the routine returns before the ICDS change handler is called.
    ''' </summary>
    Private Sub ImportITR3ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ChildNode As XmlNode
        Dim ChildNode2 As XmlNode
        ' Row 0 is kept for the current-year values (CurrAssYr, CurBalCFNY, CurAllowBalCFNY), so
        ' the per-year ScheduleUD entries start at row 1.
        Dim RowCnt As Integer = 1
        On Error Resume Next
        Dim CNode As String = "ITR3ScheduleUD"
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & CNode, nsmgr)
        ' The empty branch lets processing fall through to the ICDS section when ITR3ScheduleUD is
        ' absent.
        If ChildNode Is Nothing Then

        Else
            If ChildNode.HasChildNodes Then
                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                    ChildNode2 = ChildNode.ChildNodes(i)
                    If Not ChildNode2 Is Nothing Then
                        Select Case ChildNode2.Name.Replace(strVar, "")
                            Case "CurrAssYr"
                                sprSchUD_Sheet1.Cells(0, 0).Text = ChildNode2.InnerText
                            Case "CurBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 3).Text = ChildNode2.InnerText
                            Case "CurAllowBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 6).Text = ChildNode2.InnerText
                            Case "ScheduleUD"
                                If ChildNode2.HasChildNodes Then
                                    ' Adds a row so that at least one row always stays below the
                                    ' one being written. With RowCount 3, entry rows 1 and 2 are
                                    ' written: the first causes no growth (1 < 2), and the second
                                    ' grows the grid to 4 rows (2 >= 2).
                                    If RowCnt >= sprSchUD_Sheet1.RowCount - 1 Then
                                        sprSchUD_Sheet1.RowCount += 1
                                    End If
                                    ' The fields of one year entry are matched by name into
                                    ' columns 0 to 6 of the current row. Fields that are absent
                                    ' leave their cells untouched.
                                    For ii As Integer = 0 To ChildNode2.ChildNodes.Count - 1
                                        Dim ChildNode3 As XmlNode = ChildNode2.ChildNodes(ii)
                                        If Not ChildNode3 Is Nothing Then
                                            Select Case ChildNode3.Name.Replace(strVar, "")
                                                Case "AssYr"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 0).Text = ChildNode3.InnerText
                                                Case "AmtBFUD"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 1).Text = ChildNode3.InnerText
                                                Case "AmtDeprSOCY"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 2).Text = ChildNode3.InnerText
                                                Case "BalCFNY"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 3).Text = ChildNode3.InnerText
                                                Case "AmtBFUAllow"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 4).Text = ChildNode3.InnerText
                                                Case "AmtAllowSOCY"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 5).Text = ChildNode3.InnerText
                                                Case "AllowBalCFNY"
                                                    sprSchUD_Sheet1.Cells(RowCnt, 6).Text = ChildNode3.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' RowCnt advances only for ScheduleUD elements that have
                                    ' children, so an empty element uses up no grid row.
                                    RowCnt += 1
                                End If
                            ' The six schedule totals go to text boxes, not the grid, so they do
                            ' not move when the number of year rows changes.
                            Case "TotBFUDepritAmt"
                                txtUD1.Text = ChildNode2.InnerText
                            Case "TotCurYrdepritSetoffInc"
                                txtUD2.Text = ChildNode2.InnerText
                            Case "TotDepritBalCFNY"
                                txtUD3.Text = ChildNode2.InnerText
                            Case "TotBFUAllowAmt"
                                txtUD4.Text = ChildNode2.InnerText
                            Case "TotCurYrAllowSetoffInc"
                                txtUD5.Text = ChildNode2.InnerText
                            Case "TotalBalCFNY"
                                txtUD6.Text = ChildNode2.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ' The ICDS section is searched from the document root, independent of the ITR3ScheduleUD
        ' node found above.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode2 = ChildNode.ChildNodes(i)
                If Not ChildNode2 Is Nothing Then
                    ' The row index is the child's position i, so grid rows follow element order.
                    ' A child with an unlisted name leaves its row blank, but the rows after it
                    ' still shift down by one. Column 0 receives a fixed caption and column 1 the
                    ' amount.
                    Select Case ChildNode2.Name.Replace(strVar, "")
                        Case "AccPolicyAmt"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Accounting Policies"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "InventoriesValue"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Valuation of Inventories"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "ConstContractsAmt"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Construction Contracts"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "RevenueRcgAmt"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Revenue Recognition"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "TangibleFixedAsset"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Tangible Fixed Assets"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "ForeignExgRates"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Changes in Foreign Exchange Rates"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "GovtGrants"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Government Grants"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "Securities"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Securities"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "BorrowingCosts"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Borrowing Costs"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                        Case "ProvAssets"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = ChildNode2.InnerText
                    End Select
                End If
                ' Growth happens after row i is written, so the next index always has a row. For
                ' example, RowCount 2 at i = 1 becomes 3 before i = 2 is written. This assumes the
                ' grid starts with at least one row, since row 0 is written before any growth.
                If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
            Next
        End If
        ' Calls the grid's change handler directly, with Nothing for both sender and event
        ' arguments. It runs once, after every ICDS row has been loaded, rather than once per
        ' cell.
        Call sprSchICDS_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Reads the nested path root, then DeductSEZ, then DedUs10Detail, then Undertaking, then each
    ''' DedFromUndertakingWithAy entry into sprSch10A_Sheet1. The TotalDedUs10Sub value, found
    ''' beside Undertaking, goes into txtTotalSch10A. Each level is entered only when its name
    ''' matches, so an element missing anywhere on the path leaves the grid unchanged.
    ''' </summary>
    Private Sub ImportSchedule10A(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ChildNode As XmlNode
        Dim ChildNode2 As XmlNode
        Dim ChildNode3 As XmlNode
        Dim RowCnt As Integer = 1
        On Error Resume Next
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode2 = ChildNode.ChildNodes(i)
                If Not ChildNode2 Is Nothing Then
                    Select Case ChildNode2.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If ChildNode2.HasChildNodes Then
                                For iii As Integer = 0 To ChildNode2.ChildNodes.Count - 1
                                    ChildNode3 = ChildNode2.ChildNodes(iii)
                                    If Not ChildNode3 Is Nothing Then
                                        Select Case ChildNode3.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If ChildNode3.HasChildNodes Then
                                                    Dim ChildNode4 As XmlNode
                                                    For iv As Integer = 0 To ChildNode3.ChildNodes.Count - 1
                                                        ChildNode4 = ChildNode3.ChildNodes(iv)
                                                        Select Case ChildNode4.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ChildNode4.HasChildNodes Then
                                                                    ' The grid's RowCount is set to exactly the number
                                                                    ' of Undertaking children, but only when there are
                                                                    ' more than three. For example, 5 entries give 5
                                                                    ' rows, while 2 entries leave the existing row count
                                                                    ' as it is.
                                                                    If ChildNode4.ChildNodes.Count > 3 Then sprSch10A_Sheet1.RowCount = ChildNode4.ChildNodes.Count
                                                                    Dim ChildNode5 As XmlNode
                                                                    ' Each entry is written to row v, its position under
                                                                    ' Undertaking. A sibling with another name therefore
                                                                    ' leaves a gap in the grid instead of being skipped
                                                                    ' over.
                                                                    For v As Integer = 0 To ChildNode4.ChildNodes.Count - 1
                                                                        ChildNode5 = ChildNode4.ChildNodes(v)
                                                                        If Not ChildNode5 Is Nothing Then
                                                                            Select Case ChildNode5.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' The two columns are taken by child position, not
                                                                                    ' by name. Column 0 gets the first child's text and
                                                                                    ' column 1 the second's, so the XML must keep that
                                                                                    ' order.
                                                                                    sprSch10A_Sheet1.Cells(v, 0).Text = ChildNode5.ChildNodes(0).InnerText
                                                                                    sprSch10A_Sheet1.Cells(v, 1).Text = ChildNode5.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            ' The total is read straight from the element's
                                                            ' InnerText and is not computed from the grid rows.
                                                            Case "TotalDedUs10Sub"
                                                                txtTotalSch10A.Text = ChildNode4.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Follows the same path and rules as ImportSchedule10A, but writes to sprSch10AA_Sheet1 and
    ''' txtTotalSch10AA. The element names it matches are identical, so which schedule is read
    ''' depends only on RootNodeName. A change to the walk in one routine must be made in the other
    ''' to keep them in step.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim ChildNode As XmlNode
        Dim ChildNode2 As XmlNode
        Dim ChildNode3 As XmlNode
        Dim RowCnt As Integer = 1
        On Error Resume Next
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then
            Exit Sub
        End If
        If ChildNode.HasChildNodes Then
            For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode2 = ChildNode.ChildNodes(i)
                If Not ChildNode2 Is Nothing Then
                    Select Case ChildNode2.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If ChildNode2.HasChildNodes Then
                                For iii As Integer = 0 To ChildNode2.ChildNodes.Count - 1
                                    ChildNode3 = ChildNode2.ChildNodes(iii)
                                    If Not ChildNode3 Is Nothing Then
                                        Select Case ChildNode3.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If ChildNode3.HasChildNodes Then
                                                    Dim ChildNode4 As XmlNode
                                                    For iv As Integer = 0 To ChildNode3.ChildNodes.Count - 1
                                                        ChildNode4 = ChildNode3.ChildNodes(iv)
                                                        Select Case ChildNode4.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If ChildNode4.HasChildNodes Then
                                                                    ' The row count is set from the entry count only
                                                                    ' when there are more than three entries, the same
                                                                    ' rule as in the 10A grid.
                                                                    If ChildNode4.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = ChildNode4.ChildNodes.Count
                                                                    Dim ChildNode5 As XmlNode
                                                                    For v As Integer = 0 To ChildNode4.ChildNodes.Count - 1
                                                                        ChildNode5 = ChildNode4.ChildNodes(v)
                                                                        If Not ChildNode5 Is Nothing Then
                                                                            Select Case ChildNode5.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' As in the 10A grid, row v comes from the entry's
                                                                                    ' position, and the first two children supply
                                                                                    ' columns 0 and 1 by position.
                                                                                    sprSch10AA_Sheet1.Cells(v, 0).Text = ChildNode5.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(v, 1).Text = ChildNode5.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            ' The 10AA total comes from the element text, as in
                                                            ' the 10A routine.
                                                            Case "TotalDedUs10Sub"
                                                                txtTotalSch10AA.Text = ChildNode4.InnerText
                                                        End Select
                                                    Next
                                                End If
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
