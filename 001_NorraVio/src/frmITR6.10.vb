' Imports ITR schedule data from an XML document into the form's spreadsheet grids and text boxes.
' Each routine finds its section with an XPath built from the prefix strVar and resolved through
' nsmgr, then strips that prefix from child element names before matching them. The UD routine
' fills the unabsorbed depreciation grid and its total boxes, then the ICDS grid, and then runs
' the ICDS grid's change handler. The CFL routine places each carried-forward loss element on a
' fixed row of the losses grid. Both use On Error Resume Next, so a failing read or cell write is
' skipped and the import carries on.
Imports System.Xml
Imports System.Security.Cryptography.X509Certificates
Imports FarPoint.Win.Spread.CellType
Imports FarPoint.Win.Spread
Imports System.Net.Mail

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    Private Sub ImportITR6ScheduleUD(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Errors are not raised to the caller; any failing statement is skipped and the next one
        ' runs.
        On Error Resume Next
        Dim r As Integer
        ' Row 0 holds the current-year values (CurrAssYr, CurBalCFNY and CurAllowBalCFNY in
        ' columns 0, 3 and 6), so ScheduleUD entries begin at row 1.
        r = 1
        Dim xmlNodeList As XmlNode
        ' The double slash matches the first prefixed ITRScheduleUD element at any depth, so nsmgr
        ' must define the prefix carried in strVar.
        xmlNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        ' A missing UD section only skips this block; the ICDS section below is still imported.
        If xmlNodeList Is Nothing Then
        Else
            If xmlNodeList.HasChildNodes() Then
                Dim j As Integer
                Dim xmlnode_child As XmlNode
                For j = 0 To xmlNodeList.ChildNodes.Count - 1
                    xmlnode_child = xmlNodeList.ChildNodes.Item(j)
                    If Not xmlnode_child Is Nothing Then
                        ' Replace removes strVar wherever it occurs in the name, so the Case
                        ' labels can use unprefixed names.
                        Select Case xmlnode_child.Name.Replace(strVar, "")
                            Case "CurrAssYr" : sprSchUD_Sheet1.Cells(0, 0).Text = xmlnode_child.InnerText
                            Case "CurBalCFNY" : sprSchUD_Sheet1.Cells(0, 3).Text = xmlnode_child.InnerText
                            Case "CurAllowBalCFNY" : sprSchUD_Sheet1.Cells(0, 6).Text = xmlnode_child.InnerText
                            Case "ScheduleUD"
                                If xmlnode_child.HasChildNodes Then
                                    ' Adds a row when r reaches the last row, so there is always a
                                    ' spare row below the one being written. For example, with
                                    ' RowCount 5 and r = 4, RowCount becomes 6 before row 4 is
                                    ' filled.
                                    If r >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
                                    Dim i As Integer
                                    Dim xmlnode_grandchild As XmlNode
                                    For i = 0 To xmlnode_child.ChildNodes.Count - 1
                                        xmlnode_grandchild = xmlnode_child.ChildNodes.Item(i)
                                        If Not xmlnode_grandchild Is Nothing Then
                                            Select Case xmlnode_grandchild.Name.Replace(strVar, "")
                                                Case "AssYr" : sprSchUD_Sheet1.Cells(r, 0).Text = xmlnode_grandchild.InnerText
                                                ' Val reads the leading numeric part of the text and
                                                ' gives 0 for text that is not numeric.
                                                Case "AmtBFUD" : sprSchUD_Sheet1.Cells(r, 1).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "AmtDeprSOCY" : sprSchUD_Sheet1.Cells(r, 2).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "BalCFNY" : sprSchUD_Sheet1.Cells(r, 3).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "AmtBFUAllow" : sprSchUD_Sheet1.Cells(r, 4).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "AmtAllowSOCY" : sprSchUD_Sheet1.Cells(r, 5).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "AllowBalCFNY" : sprSchUD_Sheet1.Cells(r, 6).Value = Val(xmlnode_grandchild.InnerText)
                                            End Select
                                        End If
                                    Next
                                    ' r moves on only for ScheduleUD elements that have children,
                                    ' so empty entries leave no blank rows.
                                    r += 1
                                End If
                            ' The totals are copied as text from the XML and are not recalculated
                            ' from the grid rows.
                            Case "TotBFUDepritAmt" : txtUD1.Text = xmlnode_child.InnerText
                            Case "TotCurYrdepritSetoffInc" : txtUD2.Text = xmlnode_child.InnerText
                            Case "TotDepritBalCFNY" : txtUD3.Text = xmlnode_child.InnerText
                            Case "TotBFUAllowAmt" : txtUD4.Text = xmlnode_child.InnerText
                            Case "TotCurYrAllowSetoffInc" : txtUD5.Text = xmlnode_child.InnerText
                            Case "TotalBalCFNY" : txtUD6.Text = xmlnode_child.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ' The ICDS section is looked up on its own. If it is missing, the routine exits before
        ' sprSchICDS_Change runs.
        xmlNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If xmlNodeList Is Nothing Then
            Exit Sub
        Else
            If xmlNodeList.HasChildNodes() Then
                Dim j As Integer
                Dim xmlnode_child As XmlNode
                For j = 0 To xmlNodeList.ChildNodes.Count - 1
                    xmlnode_child = xmlNodeList.ChildNodes.Item(j)
                    If Not xmlnode_child Is Nothing Then
                        Select Case xmlnode_child.Name.Replace(strVar, "")
                            ' The row is j, the child's position in the section, so a child that
                            ' matches no case leaves its row blank instead of closing the gap.
                            Case "AccPolicyAmt" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Accounting Policies" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "InventoriesValue" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Valuation of Inventories" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "ConstContractsAmt" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Construction Contracts" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "RevenueRcgAmt" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Revenue Recognition" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "TangibleFixedAsset" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Tangible Fixed Assets" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "ForeignExgRates" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Changes in Foreign Exchange Rates" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "GovtGrants" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Government Grants" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "Securities" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Securities" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "BorrowingCosts" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Borrowing Costs" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                            Case "ProvAssets" : sprSchICDS_Sheet1.Cells(j, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets" : sprSchICDS_Sheet1.Cells(j, 1).Text = xmlnode_child.InnerText
                        End Select
                    End If
                    ' Runs after every child, matched or not. For example, j = 3 with RowCount 4
                    ' raises RowCount to 5, keeping the next index within the grid.
                    If j >= sprSchICDS_Sheet1.RowCount - 1 Then sprSchICDS_Sheet1.RowCount += 1
                Next
            End If
        End If
        ' Passes Nothing as sender and event arguments to rerun the grid's change logic on the
        ' imported values.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub

    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' r keeps the row of the last matched child. A child whose name matches none of the cases
        ' reuses that row, which starts at 0.
        Dim r As Integer
        On Error Resume Next
        Dim xmlNodeList As XmlNode
        ' An absent ScheduleCFL section leaves the losses grid unchanged.
        xmlNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        If xmlNodeList Is Nothing Then
            Exit Sub
        Else
            If xmlNodeList.HasChildNodes() Then
                Dim j As Integer
                Dim xmlnode_child As XmlNode
                For j = 0 To xmlNodeList.ChildNodes.Count - 1
                    xmlnode_child = xmlNodeList.ChildNodes.Item(j)
                    If Not xmlnode_child Is Nothing Then
                        Select Case xmlnode_child.Name.Replace(strVar, "")
                            ' Each summary element has a fixed row: the earliest year (8th
                            ' previous) is row 0, the immediately previous year is row 7, and rows
                            ' 8 to 11 hold the totals, the BFLA adjustment, the current-year loss
                            ' and the overall total. No rows are added here.
                            Case "LossCFFromPrev8thYearFromAY" : r = 0
                            Case "LossCFFromPrev7thYearFromAY" : r = 1
                            Case "LossCFFromPrev6thYearFromAY" : r = 2
                            Case "LossCFFromPrev5thYearFromAY" : r = 3
                            Case "LossCFFromPrev4thYearFromAY" : r = 4
                            Case "LossCFFromPrev3rdYearFromAY" : r = 5
                            Case "LossCFFromPrev2ndYearFromAY" : r = 6
                            Case "LossCFFromPrevYrToAY" : r = 7
                            Case "TotalOfBFLossesEarlierYrs" : r = 8
                            Case "AdjTotBFLossInBFLA" : r = 9
                            Case "CurrentAYloss" : r = 10
                            Case "TotalLossCFSummary" : r = 11
                        End Select

                        ' Only the first child of each element is examined. An element without
                        ' children makes this lookup fail, and the error handling skips it.
                        Select Case xmlnode_child.ChildNodes.Item(0).Name.Replace(strVar, "")
                            ' Both detail element names share the same column layout, so one set
                            ' of cases serves both.
                            Case "LossSummaryDetail", "CarryFwdLossDetail"
                                If xmlnode_child.ChildNodes.Item(0).HasChildNodes Then
                                    Dim i As Integer
                                    Dim xmlnode_grandchild As XmlNode
                                    For i = 0 To xmlnode_child.ChildNodes.Item(0).ChildNodes.Count - 1
                                        xmlnode_grandchild = xmlnode_child.ChildNodes.Item(0).ChildNodes.Item(i)
                                        If Not xmlnode_grandchild Is Nothing Then
                                            Select Case xmlnode_grandchild.Name.Replace(strVar, "")
                                                ' A parseable date is rewritten as day/month/year.
                                                ' IsDate and CDate parse using the current culture.
                                                ' Text that is not a date clears the cell rather
                                                ' than leaving an earlier value.
                                                Case "DateOfFiling" : If IsDate(xmlnode_grandchild.InnerText) Then sprBfCfLosses_Sheet1.Cells(r, 1).Text = CDate(xmlnode_grandchild.InnerText).ToString("dd/MM/yyyy") Else sprBfCfLosses_Sheet1.Cells(r, 1).Text = ""
                                                ' Columns 2 to 8 take the loss amounts for each
                                                ' head. Val turns empty or non-numeric text into 0.
                                                Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells(r, 2).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "BusLossOthThanSpecLossCF" : sprBfCfLosses_Sheet1.Cells(r, 3).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "LossFrmSpecBusCF" : sprBfCfLosses_Sheet1.Cells(r, 4).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "LossFrmSpecifiedBusCF" : sprBfCfLosses_Sheet1.Cells(r, 5).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells(r, 6).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells(r, 7).Value = Val(xmlnode_grandchild.InnerText)
                                                Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells(r, 8).Value = Val(xmlnode_grandchild.InnerText)
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If
    End Sub


End Class
