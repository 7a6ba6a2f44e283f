' Loads an imported XML income-tax return into this form's grids and text boxes: the
' carried-forward loss schedule, unabsorbed depreciation and allowance, the ICDS schedule and
' Schedule 10AA. Each method finds a schedule's root element with the XPath "//" plus the prefix
' strVar plus the element name, resolved through the supplied namespace manager. It then walks the
' child elements, removes strVar from each element name and matches what is left against fixed
' names to choose a target cell or text box. Every method runs under On Error Resume Next, so a
' statement that throws is skipped and the import goes on with the next one. No method returns a
' value; all results land directly in the form's controls.
Imports System.Xml

Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' RootNodeName picks which loss schedule element to read. The grid rows are fixed by element
    ''' name rather than by the order of the elements in the XML.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim iRow As Integer
        ' Any failing statement is skipped, for example a bad date or a child element that has no
        ' children, so a bad element leaves its cells as they were instead of stopping the import.
        On Error Resume Next
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            For j As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(j)
                If Not ChildNode Is Nothing Then
                    ' Each row element maps to a fixed grid row, 0 for the 8th previous year
                    ' through 12 for the summary total. iRow is not reset between children, so an
                    ' unrecognised element name writes into the row chosen for the previous child,
                    ' or into row 0 if it is the first. For example, LossCFFromPrev3rdYearFromAY
                    ' gives row 5, and its HPLossCF lands in cell (5, 2).
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY" : iRow = 0
                        Case "LossCFFromPrev7thYearFromAY" : iRow = 1
                        Case "LossCFFromPrev6thYearFromAY" : iRow = 2
                        Case "LossCFFromPrev5thYearFromAY" : iRow = 3
                        Case "LossCFFromPrev4thYearFromAY" : iRow = 4
                        Case "LossCFFromPrev3rdYearFromAY" : iRow = 5
                        Case "LossCFFromPrev2ndYearFromAY" : iRow = 6
                        Case "LossCFFromPrevYrToAY" : iRow = 7
                        Case "LossCFCurrentAssmntYear" : iRow = 8
                        Case "TotalOfBFLossesEarlierYrs" : iRow = 9
                        Case "AdjTotBFLossInBFLA" : iRow = 10
                        Case "CurrentAYloss" : iRow = 11
                        Case "TotalLossCFSummary" : iRow = 12

                    End Select
                    ' Only the first child of each row element is examined. Its own children hold
                    ' the per-head amounts, whichever of the two wrapper names it carries.
                    Select Case ChildNode.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If ChildNode.ChildNodes(0).HasChildNodes = True Then
                                Dim SChildNode As XmlNode
                                For k As Integer = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                    SChildNode = ChildNode.ChildNodes(0).ChildNodes(k)
                                    If Not SChildNode Is Nothing Then
                                        Select Case SChildNode.Name.Replace(strVar, "")
                                            ' The filing date is parsed with CDate and written
                                            ' back as dd/MM/yyyy. If parsing throws, the statement
                                            ' is skipped and the cell keeps its previous text.
                                            Case "DateOfFiling" : sprBfCfLosses_Sheet1.Cells(iRow, 1).Text = Format(CDate(SChildNode.InnerText), "dd/MM/yyyy")
                                            ' The loss columns 2 through 8 receive the element
                                            ' text unchanged, with no numeric conversion.
                                            Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells(iRow, 2).Text = SChildNode.InnerText
                                            Case "BusLossOthThanSpecLossCF" : sprBfCfLosses_Sheet1.Cells(iRow, 3).Text = SChildNode.InnerText
                                            Case "LossFrmSpecBusCF" : sprBfCfLosses_Sheet1.Cells(iRow, 4).Text = SChildNode.InnerText
                                            Case "LossFrmSpecifiedBusCF" : sprBfCfLosses_Sheet1.Cells(iRow, 5).Text = SChildNode.InnerText
                                            Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells(iRow, 6).Text = SChildNode.InnerText
                                            Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells(iRow, 7).Text = SChildNode.InnerText
                                            Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells(iRow, 8).Text = SChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next j
        End If
    End Sub
    ''' <summary>
    ''' Reads two independent schedules in turn. Unabsorbed depreciation and allowance go to
    ''' sprSchUD_Sheet1 and the txtUD boxes, and the ICDS rows go to sprSchICDS_Sheet1.
    ''' </summary>
    Private Sub ImportITR3ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Row 0 holds the current assessment year figures, so year-wise rows start at 1.
        Dim iRow As Integer = 1
        Dim RootNode As XmlNode
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ITR3ScheduleUD", nsmgr)
        If Not RootNode Is Nothing Then
            If RootNode.HasChildNodes = True Then
                Dim ChildNode As XmlNode
                For j As Integer = 0 To RootNode.ChildNodes.Count - 1
                    ChildNode = RootNode.ChildNodes(j)
                    If Not ChildNode Is Nothing Then
                        Select Case ChildNode.Name.Replace(strVar, "")
                            ' The current-year values go to row 0, in the same columns 0, 3 and 6
                            ' that hold the assessment year and the two carried-forward balances
                            ' in the year-wise rows.
                            Case "CurrAssYr" : sprSchUD_Sheet1.Cells(0, 0).Text = ChildNode.InnerText
                            Case "CurBalCFNY" : sprSchUD_Sheet1.Cells(0, 3).Text = ChildNode.InnerText
                            Case "CurAllowBalCFNY" : sprSchUD_Sheet1.Cells(0, 6).Text = ChildNode.InnerText
                            Case "ScheduleUD"
                                If ChildNode.HasChildNodes = True Then
                                    ' The row count grows by one when the row about to be filled
                                    ' is the last or beyond, which keeps a spare row below the
                                    ' data. For example, with RowCount 3 and iRow 2, 2 >= 2 holds
                                    ' and RowCount becomes 4.
                                    If iRow >= sprSchUD_Sheet1.RowCount - 1 Then
                                        sprSchUD_Sheet1.RowCount += 1
                                    End If
                                    For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim SchildNode As XmlNode = ChildNode.ChildNodes(k)
                                        If Not SchildNode Is Nothing Then
                                            Select Case SchildNode.Name.Replace(strVar, "")
                                                Case "AssYr" : sprSchUD_Sheet1.Cells(iRow, 0).Text = SchildNode.InnerText
                                                Case "AmtBFUD" : sprSchUD_Sheet1.Cells(iRow, 1).Text = SchildNode.InnerText
                                                Case "AmtDeprSOCY" : sprSchUD_Sheet1.Cells(iRow, 2).Text = SchildNode.InnerText
                                                Case "BalCFNY" : sprSchUD_Sheet1.Cells(iRow, 3).Text = SchildNode.InnerText
                                                Case "AmtBFUAllow" : sprSchUD_Sheet1.Cells(iRow, 4).Text = SchildNode.InnerText
                                                Case "AmtAllowSOCY" : sprSchUD_Sheet1.Cells(iRow, 5).Text = SchildNode.InnerText
                                                Case "AllowBalCFNY" : sprSchUD_Sheet1.Cells(iRow, 6).Text = SchildNode.InnerText
                                            End Select
                                        End If

                                    Next
                                    ' The row counter advances only for ScheduleUD elements that
                                    ' have children, so empty elements leave no blank row.
                                    iRow += 1
                                End If

                            ' The six schedule totals go to text boxes instead of the grid.
                            Case "TotBFUDepritAmt" : txtUD1.Text = ChildNode.InnerText
                            Case "TotCurYrdepritSetoffInc" : txtUD2.Text = ChildNode.InnerText
                            Case "TotDepritBalCFNY" : txtUD3.Text = ChildNode.InnerText
                            Case "TotBFUAllowAmt" : txtUD4.Text = ChildNode.InnerText
                            Case "TotCurYrAllowSetoffInc" : txtUD5.Text = ChildNode.InnerText
                            Case "TotalBalCFNY" : txtUD6.Text = ChildNode.InnerText
                        End Select
                    End If
                Next j
            End If
        End If
        ' The ICDS lookup runs even when the depreciation root was absent, because the first block
        ' is guarded by If instead of Exit Sub. A missing ICDS root ends the method here.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            For j As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(j)
                If Not ChildNode Is Nothing Then

                    ' The grid row is the child's position j among its siblings, not a separate
                    ' counter. An element whose name is not listed leaves its row untouched. Each
                    ' listed element writes a fixed caption in column 0 and its text in column 1.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "AccPolicyAmt"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Accounting Policies"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText


                        Case "InventoriesValue"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Valuation of Inventories"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText

                        Case "ConstContractsAmt"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Construction Contracts"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "RevenueRcgAmt"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Revenue Recognition"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "TangibleFixedAsset"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Tangible Fixed Assets"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "ForeignExgRates"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Changes in Foreign Exchange Rates"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "GovtGrants"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Government Grants"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "Securities"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Securities"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "BorrowingCosts"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Borrowing Costs"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText
                        Case "ProvAssets"
                            sprSchICDS_Sheet1.Cells(j, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                            sprSchICDS_Sheet1.Cells(j, 1).Text = ChildNode.InnerText

                    End Select
                End If
                ' The size check runs after row j is written. When j reaches the last row, one row
                ' is added ready for the next child.
                If j >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
            Next j
        End If
        ' The grid's change handler is invoked once, with no sender or arguments, after every ICDS
        ' row has been written. It is skipped when the ICDS root is missing.
        Call sprSchICDS_Change(Nothing, Nothing)
    End Sub
    ''' <summary>
    ''' Follows the path root, then DeductSEZ, then DedUs10Detail, then Undertaking, then
    ''' DedFromUndertakingWithAy entries into two columns of sprSch10AA_Sheet1. TotalDedUs10Sub
    ''' under DedUs10Detail goes to txtTotalSch10AA.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        '--- Sch 10AA
        On Error Resume Next
        Dim iRow As Integer = 1
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            For j As Integer = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(j)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If ChildNode.HasChildNodes = True Then
                                Dim SCNode As XmlNode
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    SCNode = ChildNode.ChildNodes(k)
                                    If Not SCNode Is Nothing Then
                                        Select Case SCNode.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If SCNode.HasChildNodes = True Then
                                                    Dim SSCNode As XmlNode
                                                    For l As Integer = 0 To SCNode.ChildNodes.Count - 1
                                                        SSCNode = SCNode.ChildNodes(l)
                                                        Select Case SSCNode.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If SSCNode.HasChildNodes = True Then
                                                                    ' The grid is resized to the number of Undertaking
                                                                    ' children only when there are more than 3.
                                                                    ' Otherwise its existing row count is kept, and any
                                                                    ' extra rows it already has stay as they are.
                                                                    If SSCNode.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = SSCNode.ChildNodes.Count
                                                                    Dim SSSCNode As XmlNode
                                                                    For m As Integer = 0 To SSCNode.ChildNodes.Count - 1
                                                                        SSSCNode = SSCNode.ChildNodes(m)
                                                                        If Not SSSCNode Is Nothing Then
                                                                            Select Case SSSCNode.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' Row m is the entry's position within Undertaking.
                                                                                    ' Only the entry's first two children are copied, by
                                                                                    ' position and not by name, into columns 0 and 1.
                                                                                    sprSch10AA_Sheet1.Cells(m, 0).Text = SSSCNode.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(m, 1).Text = SSSCNode.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            ' The total is taken from the element's whole inner
                                                            ' text.
                                                            Case "TotalDedUs10Sub"
                                                                txtTotalSch10AA.Text = SSCNode.InnerText
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next j
        End If
    End Sub

End Class
