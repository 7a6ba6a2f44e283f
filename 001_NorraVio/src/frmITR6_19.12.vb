' Reads two schedule sections of a loaded XML return into the grids and text boxes on this form.
' Each import routine finds its section with a "//" XPath search: the path is strVar followed by
' the element name, resolved through the caller's namespace manager. It then walks that section's
' direct children and picks a case by the element name with strVar removed. ImportScheduleUD fills
' the UD grid and its totals, then the ICDS grid, and finally calls the ICDS change handler;
' ImportScheduleCFL writes loss details to fixed grid rows. Both run under On Error Resume Next,
' so a failing statement is skipped and the walk goes on. Neither routine reads RootNodeName.
Imports Microsoft.office.interop
Imports System.Math
Imports System.Security.Cryptography
Imports System.Object
Imports System.Xml
Imports System.Xml.XPath
Imports System.Xml.Serialization
Imports VB = Microsoft.VisualBasic

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

#Region "Import Schedule UD"
    ''' <summary>
    ''' Fills the UD grid, the six UD total text boxes and the ICDS grid. Row 0 of the UD grid takes
    ''' the current-year values, and each ScheduleUD element fills one row from row 1 onward.
    ''' </summary>
    Private Sub ImportScheduleUD(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any error, such as a bad cell index, is ignored and execution resumes at the next
        ' statement, so one faulty element does not stop the rest of the import.
        On Error Resume Next
        ' Next UD row to fill for a ScheduleUD entry; row 0 is kept for the CurrAssYr, CurBalCFNY
        ' and CurAllowBalCFNY values.
        Dim lngRowIndex As Integer = 1

        '====================================================================
        ' Schedule UD
        '====================================================================
        Dim nodes As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        Dim node As XmlNode
        ' A document without the UD section still has its ICDS section imported.
        If (nodes Is Nothing) Then
            GoTo PartC
        End If
        If (nodes.HasChildNodes) Then
            Dim x As Integer
            For x = 0 To nodes.ChildNodes.Count - 1 Step 1
                node = nodes.ChildNodes(x)
                If (node Is Nothing) Then
                    GoTo NextNode
                End If
                ' Every occurrence of strVar is removed before matching, so the cases name bare
                ' elements; a name that matches no case is ignored.
                Select Case node.Name.Replace(strVar, "")
                    Case "CurrAssYr"
                        ' Columns 0, 3 and 6 of row 0 line up with the AssYr, BalCFNY and
                        ' AllowBalCFNY columns of the entry rows below.
                        sprSchUD_Sheet1.Cells(0, 0).Text = node.InnerText
                    Case "CurBalCFNY"
                        sprSchUD_Sheet1.Cells(0, 3).Text = node.InnerText
                    Case "CurAllowBalCFNY"
                        sprSchUD_Sheet1.Cells(0, 6).Text = node.InnerText
                    Case "ScheduleUD"
                        ' An empty ScheduleUD element uses no row, because lngRowIndex only
                        ' advances inside this branch.
                        If (node.HasChildNodes) Then
                            ' Keeps a spare row below the one being filled. For example, with
                            ' RowCount 3 and lngRowIndex 2, the test 2 >= 2 raises RowCount to 4
                            ' before row 2 is written.
                            If (lngRowIndex >= sprSchUD_Sheet1.RowCount - 1) Then
                                sprSchUD_Sheet1.RowCount = sprSchUD_Sheet1.RowCount + 1
                            End If
                            Dim i As Integer
                            ' Each child sets one column of the current row, so child order does
                            ' not matter, and a missing child leaves its cell untouched.
                            For i = 0 To node.ChildNodes.Count - 1 Step 1
                                Dim nodeUNTB As XmlNode = node.ChildNodes(i)
                                If (nodeUNTB Is Nothing) Then
                                    GoTo NextTrans
                                End If
                                Select Case nodeUNTB.Name.Replace(strVar, "")
                                    Case "AssYr"
                                        ' The year stays text, while the amounts go through Val,
                                        ' which reads only the leading numeric part: "12,500"
                                        ' gives 12 and "abc" gives 0.
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 0).Text = nodeUNTB.InnerText
                                    Case "AmtBFUD"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 1).Value = Val(nodeUNTB.InnerText)
                                    Case "AmtDeprSOCY"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 2).Value = Val(nodeUNTB.InnerText)
                                    Case "BalCFNY"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 3).Value = Val(nodeUNTB.InnerText)
                                    Case "AmtBFUAllow"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 4).Value = Val(nodeUNTB.InnerText)
                                    Case "AmtAllowSOCY"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 5).Value = Val(nodeUNTB.InnerText)
                                    Case "AllowBalCFNY"
                                        sprSchUD_Sheet1.Cells(lngRowIndex, 6).Value = Val(nodeUNTB.InnerText)
                                End Select
NextTrans:
                            Next
                            ' The row advances only after the whole element is read, so each
                            ' non-empty ScheduleUD element fills exactly one row.
                            lngRowIndex = lngRowIndex + 1
                        End If
                    Case "TotBFUDepritAmt"
                        ' Totals are copied as raw text with no numeric conversion, unlike the
                        ' per-row amounts.
                        txtUD1.Text = node.InnerText
                    Case "TotCurYrdepritSetoffInc"
                        txtUD2.Text = node.InnerText
                    Case "TotDepritBalCFNY"
                        txtUD3.Text = node.InnerText
                    Case "TotBFUAllowAmt"
                        txtUD4.Text = node.InnerText
                    Case "TotCurYrAllowSetoffInc"
                        txtUD5.Text = node.InnerText
                    Case "TotalBalCFNY"
                        txtUD6.Text = node.InnerText
                End Select
NextNode:
            Next
        End If
' Reached both after the UD loop and by the jump when the UD section is absent.
PartC:
        '====================================================================
        ' Schedule ICDS
        '====================================================================
        nodes = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If (nodes Is Nothing) Then
            Exit Sub
        End If
        If (nodes.HasChildNodes) Then
            Dim node1 As XmlNode
            Dim y As Integer
            ' The target row is the child's position y in the section, not a running count. An
            ' unrecognised child therefore leaves its row blank, and rows follow document order.
            For y = 0 To nodes.ChildNodes.Count - 1 Step 1
                node1 = nodes.ChildNodes(y)
                If (node1 Is Nothing) Then
                    GoTo NextNode1
                End If
                Select Case node1.Name.Replace(strVar, "")
                    Case "AccPolicyAmt"
                        ' Column 0 gets a fixed label and column 1 gets the element text as is.
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Accounting Policies"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "InventoriesValue"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Valuation of Inventories"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "ConstContractsAmt"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Construction Contracts"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "RevenueRcgAmt"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Revenue Recognition"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "TangibleFixedAsset"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Tangible Fixed Assets"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "ForeignExgRates"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Changes in Foreign Exchange Rates"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "GovtGrants"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Government Grants"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "Securities"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Securities"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "BorrowingCosts"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Borrowing Costs"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                    Case "ProvAssets"
                        sprSchICDS_Sheet1.Cells(y, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                        sprSchICDS_Sheet1.Cells(y, 1).Text = node1.InnerText
                End Select
NextNode1:
                ' Runs after every child, including skipped ones, so row y+1 exists before the
                ' next pass. For example, with RowCount 2 at y = 1, the grid grows to 3 rows.
                If (y >= sprSchICDS_Sheet1.RowCount - 1) Then
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1
                End If
            Next
        End If
        ' Calls the ICDS grid's change handler directly, with no sender or event arguments, once
        ' every row is filled, so it works on the imported values.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub
#End Region

#Region "Import Schedule CFL"
    ''' <summary>
    ''' Fills the brought-forward and carried-forward loss grid. Each recognised child of
    ''' ScheduleCFL picks a fixed row, and the detail fields inside that child's first child fill
    ''' columns 1 to 8 of that row.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' r keeps its last value when a child's name matches no case. Such a child's details land
        ' in the row of the previous matched child, or in row 0 if none came before.
        Dim r As Integer
        On Error Resume Next
        '====================================================================
        'SCHEDULE CFL
        '====================================================================
        Dim nodes As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        If (nodes Is Nothing) Then
            Exit Sub
        End If
        If (nodes.HasChildNodes) Then
            Dim node1 As XmlNode
            Dim x As Integer
            For x = 0 To nodes.ChildNodes.Count - 1 Step 1
                node1 = nodes.ChildNodes(x)
                If (node1 Is Nothing) Then
                    GoTo NextNode
                End If
                Select Case node1.Name.Replace(strVar, "")
                    ' Rows run from the oldest year down: the 8th previous year is row 0, the
                    ' previous year row 7 and the current year row 8, and rows 9 to 12 hold the
                    ' totals and summary lines.
                    Case "LossCFFromPrev8thYearFromAY"
                        r = 0
                    Case "LossCFFromPrev7thYearFromAY"
                        r = 1
                    Case "LossCFFromPrev6thYearFromAY"
                        r = 2
                    Case "LossCFFromPrev5thYearFromAY"
                        r = 3
                    Case "LossCFFromPrev4thYearFromAY"
                        r = 4
                    Case "LossCFFromPrev3rdYearFromAY"
                        r = 5
                    Case "LossCFFromPrev2ndYearFromAY"
                        r = 6
                    Case "LossCFFromPrevYrToAY"
                        r = 7
                    Case "LossCFCurrentAssmntYear"
                        r = 8
                    Case "TotalOfBFLossesEarlierYrs"
                        r = 9
                    Case "AdjTotBFLossInBFLA"
                        r = 10
                    Case "CurrentAYloss"
                        r = 11
                    Case "TotalLossCFSummary"
                        r = 12
                End Select
                ' Only the first child of each element is read, and only when it is named
                ' LossSummaryDetail or CarryFwdLossDetail; any further children are not read.
                Select Case node1.ChildNodes(0).Name.Replace(strVar, "")
                    Case "LossSummaryDetail", "CarryFwdLossDetail"
                        If (node1.ChildNodes(0).HasChildNodes) Then
                            Dim i As Integer
                            For i = 0 To node1.ChildNodes(0).ChildNodes.Count - 1 Step 1
                                Dim nodeUNTB As XmlNode = node1.ChildNodes(0).ChildNodes(i)
                                If (nodeUNTB Is Nothing) Then
                                    GoTo NextTrans
                                End If
                                Select Case nodeUNTB.Name.Replace(strVar, "")
                                    Case "DateOfFiling"
                                        ' Text that IsDate accepts is parsed with CDate under the
                                        ' current culture and rewritten as dd/MM/yyyy; any other
                                        ' text clears the cell.
                                        If IsDate(nodeUNTB.InnerText) = True Then
                                            sprBfCfLosses_Sheet1.Cells(r, 1).Text = CDate(nodeUNTB.InnerText).ToString("dd/MM/yyyy")
                                        Else
                                            sprBfCfLosses_Sheet1.Cells(r, 1).Text = ""
                                        End If
                                    Case "HPLossCF"
                                        ' Columns 2 to 8 each hold one loss category, stored as
                                        ' numbers through Val. A field that is absent leaves its
                                        ' cell as it was, so earlier values in that row stay.
                                        sprBfCfLosses_Sheet1.Cells(r, 2).Value = Val(nodeUNTB.InnerText)
                                    Case "BusLossOthThanSpecLossCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 3).Value = Val(nodeUNTB.InnerText)
                                    Case "LossFrmSpecBusCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 4).Value = Val(nodeUNTB.InnerText)
                                    Case "LossFrmSpecifiedBusCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 5).Value = Val(nodeUNTB.InnerText)
                                    Case "STCGLossCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 6).Value = Val(nodeUNTB.InnerText)
                                    Case "LTCGLossCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 7).Value = Val(nodeUNTB.InnerText)
                                    Case "OthSrcLossRaceHorseCF"
                                        sprBfCfLosses_Sheet1.Cells(r, 8).Value = Val(nodeUNTB.InnerText)
                                End Select
NextTrans:
                            Next
                        End If
                End Select
NextNode:
            Next
        End If
    End Sub
#End Region

End Class
