' Copies values from an income-tax-return XML document into this form's spreadsheet grids and text
' boxes, one schedule at a time. Each method finds a schedule element anywhere in the document
' with an XPath of "//" plus the strVar prefix plus the element name, resolved through the
' supplied namespace manager. It then walks the child elements and strips strVar from each name so
' that bare names can be matched. Each recognised name is written to a fixed sheet cell or text
' box. Every method runs under On Error Resume Next, so a statement that fails is skipped and the
' import goes on with the next statement. The methods share nothing but the form's controls.
Imports System.Xml
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the brought-forward and carried-forward loss grid. Each recognised child of the
    ''' schedule picks a row from 0 to 11: rows 0 to 7 run from the eighth prior year down to the
    ''' previous year, and rows 8 to 11 hold the totals. The detail element inside that child then
    ''' supplies the cells of that row, with loss types in columns 2 to 8 and the filing date in
    ''' column 1.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With Resume Next, a missing child or a date that won't convert leaves that cell
        ' unchanged rather than stopping the import.
        On Error Resume Next

        Dim NodeSchedule As XmlNode
        Dim rowIndex As Integer
        ' The "//" axis returns the first matching element at any depth, so the schedule need not
        ' sit directly under the document root.
        NodeSchedule = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If NodeSchedule Is Nothing Then Exit Sub
        If NodeSchedule.HasChildNodes = True Then

            Dim node As XmlNode
            For i As Integer = 0 To NodeSchedule.ChildNodes.Count - 1
                node = NodeSchedule.ChildNodes(i)
                If Not node Is Nothing Then
                    ' rowIndex is set here and used by every detail cell written below for this
                    ' child.
                    Select Case node.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY" : rowIndex = 0
                        Case "LossCFFromPrev7thYearFromAY" : rowIndex = 1
                        Case "LossCFFromPrev6thYearFromAY" : rowIndex = 2
                        Case "LossCFFromPrev5thYearFromAY" : rowIndex = 3
                        Case "LossCFFromPrev4thYearFromAY" : rowIndex = 4
                        Case "LossCFFromPrev3rdYearFromAY" : rowIndex = 5
                        Case "LossCFFromPrev2ndYearFromAY" : rowIndex = 6
                        Case "LossCFFromPrevYrToAY" : rowIndex = 7
                        Case "TotalOfBFLossesEarlierYrs" : rowIndex = 8
                        Case "AdjTotBFLossInBFLA" : rowIndex = 9
                        Case "CurrentAYloss" : rowIndex = 10
                        Case "TotalLossCFSummary" : rowIndex = 11
                    End Select
                    ' Only the first child of the row element is inspected. Either of the two
                    ' detail element names is accepted, and both share one column layout.
                    Select Case node.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If node.ChildNodes(0).HasChildNodes = True Then
                                Dim node1 As XmlNode
                                For j As Integer = 0 To node.ChildNodes(0).ChildNodes.Count - 1
                                    node1 = node.ChildNodes(0).ChildNodes(j)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            ' CDate parses the text using the current culture, and
                                            ' Format rewrites it day-first. For example,
                                            ' "2019-07-31" becomes "31/07/2019".
                                            Case "DateOfFiling" : sprBfCfLosses_Sheet1.Cells(rowIndex, 1).Text = Format(CDate(node1.InnerText), "dd/MM/yyyy")
                                            ' Amounts are copied as raw text, without numeric
                                            ' conversion or validation.
                                            Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 2).Text = node1.InnerText
                                            Case "BusLossOthThanSpecLossCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 3).Text = node1.InnerText
                                            Case "LossFrmSpecBusCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 4).Text = node1.InnerText
                                            Case "LossFrmSpecifiedBusCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 5).Text = node1.InnerText
                                            Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 6).Text = node1.InnerText
                                            Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 7).Text = node1.InnerText
                                            Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells(rowIndex, 8).Text = node1.InnerText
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
    ''' Imports two schedules in sequence. The unabsorbed-depreciation part fills the UD sheet and
    ''' six total boxes. The ICDS part fills the ICDS sheet and then triggers that sheet's change
    ''' handler. A missing UD element does not stop the ICDS part, because only a missing ICDS
    ''' element leads to the early exit.
    ''' </summary>
    Private Sub ImportITR4ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        ' Row 0 of the UD sheet holds the current assessment-year line, so the per-year entries
        ' start at row 1.
        Dim rowIndex As Integer = 1
        Dim NodeSchedule As XmlNode
        Dim ScheduleName As String = "ITR4ScheduleUD"
        NodeSchedule = XmlDoc.SelectSingleNode("//" & strVar & ScheduleName, nsmgr)
        If Not NodeSchedule Is Nothing Then
            If NodeSchedule.HasChildNodes = True Then

                Dim node As XmlNode
                For i As Integer = 0 To NodeSchedule.ChildNodes.Count - 1
                    node = NodeSchedule.ChildNodes(i)
                    If Not node Is Nothing Then
                        Select Case node.Name.Replace(strVar, "")
                            ' The current-year values fill columns 0, 3 and 6 of row 0, matching
                            ' the year, depreciation balance and allowance balance columns used by
                            ' the entry rows below.
                            Case "CurrAssYr" : sprSchUD_Sheet1.Cells(0, 0).Text = node.InnerText
                            Case "CurBalCFNY" : sprSchUD_Sheet1.Cells(0, 3).Text = node.InnerText
                            Case "CurAllowBalCFNY" : sprSchUD_Sheet1.Cells(0, 6).Text = node.InnerText
                            Case "ScheduleUD"
                                If node.HasChildNodes = True Then
                                    ' Keeps at least one spare row after the row about to be
                                    ' filled. For example, with RowCount 3 and rowIndex 2, the
                                    ' test 2 >= 2 is true, so RowCount becomes 4 before row 2 is
                                    ' written.
                                    If rowIndex >= sprSchUD_Sheet1.RowCount - 1 Then
                                        sprSchUD_Sheet1.RowCount += 1
                                    End If
                                    For j As Integer = 0 To node.ChildNodes.Count - 1
                                        Dim node1 = node.ChildNodes(j)
                                        If Not node1 Is Nothing Then
                                            Select Case node1.Name.Replace(strVar, "")
                                                ' Each ScheduleUD entry fills one row in columns 0
                                                ' to 6: year, brought-forward depreciation, amount
                                                ' set off, balance, and then the same three figures
                                                ' for allowance.
                                                Case "AssYr" : sprSchUD_Sheet1.Cells(rowIndex, 0).Text = node1.InnerText
                                                Case "AmtBFUD" : sprSchUD_Sheet1.Cells(rowIndex, 1).Text = node1.InnerText
                                                Case "AmtDeprSOCY" : sprSchUD_Sheet1.Cells(rowIndex, 2).Text = node1.InnerText
                                                Case "BalCFNY" : sprSchUD_Sheet1.Cells(rowIndex, 3).Text = node1.InnerText
                                                Case "AmtBFUAllow" : sprSchUD_Sheet1.Cells(rowIndex, 4).Text = node1.InnerText
                                                Case "AmtAllowSOCY" : sprSchUD_Sheet1.Cells(rowIndex, 5).Text = node1.InnerText
                                                Case "AllowBalCFNY" : sprSchUD_Sheet1.Cells(rowIndex, 6).Text = node1.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The row advances only for ScheduleUD elements that have
                                    ' children, so empty entries take no row.
                                    rowIndex += 1
                                End If
                            ' The totals go to text boxes, not sheet cells, and are copied as
                            ' text.
                            Case "TotBFUDepritAmt" : txtUD1.Text = node.InnerText
                            Case "TotCurYrdepritSetoffInc" : txtUD2.Text = node.InnerText
                            Case "TotDepritBalCFNY" : txtUD3.Text = node.InnerText
                            Case "TotBFUAllowAmt" : txtUD4.Text = node.InnerText
                            Case "TotCurYrAllowSetoffInc" : txtUD5.Text = node.InnerText
                            Case "TotalBalCFNY" : txtUD6.Text = node.InnerText
                        End Select
                    End If
                Next
            End If
        End If

        ' This search runs whether or not the UD schedule was found.
        NodeSchedule = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        ' Exiting here also skips the change-handler call at the end, so that call happens only
        ' when an ICDS element exists.
        If NodeSchedule Is Nothing Then Exit Sub
        If NodeSchedule.HasChildNodes = True Then

            Dim node As XmlNode
            For i As Integer = 0 To NodeSchedule.ChildNodes.Count - 1
                node = NodeSchedule.ChildNodes(i)
                If Not node Is Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        ' The row is the child's position i among the ICDS children, not a running
                        ' count. A child with an unrecognised name therefore leaves its row blank,
                        ' and later items keep their positions. Column 0 gets a fixed caption and
                        ' column 1 the amount text.
                        Case "AccPolicyAmt" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Accounting Policies" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "InventoriesValue" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Valuation of Inventories" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "ConstContractsAmt" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Construction Contracts" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "RevenueRcgAmt" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Revenue Recognition" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "TangibleFixedAsset" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Tangible Fixed Assets" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "ForeignExgRates" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Changes in Foreign Exchange Rates" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "GovtGrants" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Government Grants" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "Securities" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Securities" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "BorrowingCosts" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Borrowing Costs" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                        Case "ProvAssets" : sprSchICDS_Sheet1.Cells(i, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets" : sprSchICDS_Sheet1.Cells(i, 1).Text = node.InnerText
                    End Select
                End If
                ' Runs after each child whatever its name, so that row i + 1 exists for the next
                ' child. For example, with RowCount 5, i = 4 gives 4 >= 4, and RowCount becomes 6.
                If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
            Next
        End If

        ' Calls the sheet's change handler directly, with no sender or event arguments, so
        ' whatever it derives from the ICDS cells is recomputed once the import is done.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Reads the section 10A deduction. It descends through DeductSEZ, then DedUs10Detail, then
    ''' Undertaking. Each DedFromUndertakingWithAy entry fills one row of the 10A sheet, and
    ''' TotalDedUs10Sub fills the total box.
    ''' </summary>
    Private Sub ImportSchedule10A(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' Children of DeductSEZ and DedUs10Detail with other names are passed over without effect.
        Dim rowIndex As Integer = 1
        Dim NodeSchedule As XmlNode
        NodeSchedule = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If NodeSchedule Is Nothing Then Exit Sub
        If NodeSchedule.HasChildNodes = True Then
            Dim node As XmlNode
            For i As Integer = 0 To NodeSchedule.ChildNodes.Count - 1
                node = NodeSchedule.ChildNodes(i)
                If Not node Is Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If node.HasChildNodes = True Then
                                Dim node1 As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(j)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If node1.HasChildNodes = True Then
                                                    Dim node2 As XmlNode
                                                    For k As Integer = 0 To node1.ChildNodes.Count - 1
                                                        node2 = node1.ChildNodes(k)
                                                        ' Undertaking and TotalDedUs10Sub are siblings here,
                                                        ' so the rows and the total can come in either
                                                        ' order.
                                                        Select Case node2.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If node2.HasChildNodes = True Then
                                                                    ' The sheet is resized only when there are four or
                                                                    ' more entries, and then to exactly the child count.
                                                                    ' Three or fewer entries leave RowCount as it is.
                                                                    ' For example, 5 children set RowCount to 5, rows 0
                                                                    ' to 4.
                                                                    If node2.ChildNodes.Count > 3 Then
                                                                        sprSch10A_Sheet1.RowCount = node2.ChildNodes.Count
                                                                    End If
                                                                    Dim node3 As XmlNode
                                                                    ' The row is the child's position l, starting at 0.
                                                                    ' A second Undertaking element would therefore write
                                                                    ' again from row 0 over the first one's rows.
                                                                    For l As Integer = 0 To node2.ChildNodes.Count - 1
                                                                        node3 = node2.ChildNodes(l)
                                                                        If Not node3 Is Nothing Then
                                                                            Select Case node3.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' The two values are taken by position, first child
                                                                                    ' to column 0 and second to column 1, whatever those
                                                                                    ' children are named.
                                                                                    sprSch10A_Sheet1.Cells(l, 0).Text = node3.ChildNodes(0).InnerText
                                                                                    sprSch10A_Sheet1.Cells(l, 1).Text = node3.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' InnerText of the total element is placed in the
                                                                ' text box as is.
                                                                txtTotalSch10A.Text = node2.InnerText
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
    ''' Follows the same path and row rules as ImportSchedule10A, element for element, but writes to
    ''' the 10AA sheet and the 10AA total box, so a change to the XML layout must be made in both
    ''' methods.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim rowIndex As Integer = 1
        Dim NodeSchedule As XmlNode
        NodeSchedule = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If NodeSchedule Is Nothing Then Exit Sub
        If NodeSchedule.HasChildNodes = True Then
            Dim node As XmlNode
            For i As Integer = 0 To NodeSchedule.ChildNodes.Count - 1
                node = NodeSchedule.ChildNodes(i)
                If Not node Is Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        Case "DeductSEZ"
                            If node.HasChildNodes = True Then
                                Dim node1 As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    node1 = node.ChildNodes(j)
                                    If Not node1 Is Nothing Then
                                        Select Case node1.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"
                                                If node1.HasChildNodes = True Then
                                                    Dim node2 As XmlNode
                                                    For k As Integer = 0 To node1.ChildNodes.Count - 1
                                                        node2 = node1.ChildNodes(k)
                                                        Select Case node2.Name.Replace(strVar, "")
                                                            Case "Undertaking"
                                                                If node2.HasChildNodes = True Then
                                                                    ' As in the 10A import, four or more entries resize
                                                                    ' the sheet to the exact count, and fewer leave it
                                                                    ' unchanged.
                                                                    If node2.ChildNodes.Count > 3 Then
                                                                        sprSch10AA_Sheet1.RowCount = node2.ChildNodes.Count
                                                                    End If
                                                                    Dim node3 As XmlNode
                                                                    For l As Integer = 0 To node2.ChildNodes.Count - 1
                                                                        node3 = node2.ChildNodes(l)
                                                                        If Not node3 Is Nothing Then
                                                                            Select Case node3.Name.Replace(strVar, "")
                                                                                Case "DedFromUndertakingWithAy"
                                                                                    ' The first child goes to column 0 and the second to
                                                                                    ' column 1, chosen by position, with row l matching
                                                                                    ' the entry's place under Undertaking.
                                                                                    sprSch10AA_Sheet1.Cells(l, 0).Text = node3.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(l, 1).Text = node3.ChildNodes(1).InnerText
                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            Case "TotalDedUs10Sub"
                                                                ' This total is written whenever the element appears
                                                                ' under DedUs10Detail, even if no Undertaking rows
                                                                ' were read.
                                                                txtTotalSch10AA.Text = node2.InnerText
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
