' Fills the form's spreadsheet grids and text boxes from schedules in the loaded XML return held
' in XmlDoc. Each method finds a schedule element anywhere in the document with an XPath "//"
' search built from the prefix strVar and the namespace manager nsmgr, so XmlDoc, strVar and nsmgr
' must all be set before either method runs. Element names have strVar removed before matching,
' and each recognised child is written to a fixed grid cell or to a row counted as entries are
' met. Both methods use On Error Resume Next, so a failing statement is skipped and the rest of
' the import goes on.
Option Strict Off
Option Explicit On

Imports System.Xml.XPath
Imports System.Xml
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Each child of ScheduleCFL picks a grid row from its own name. If that child's first element
    ''' is LossSummaryDetail or CarryFwdLossDetail, the first element's children are written into
    ''' columns 1 to 8 of that row.
    ''' </summary>
    Private Sub ImportScheduleCFL()
        ' x is reset only by a matching name, so it keeps the row of the previous child, or 0 for
        ' the first child.
        Dim x As Integer
        ' A bad date in CDate, or a lookup on a node without children, skips only the failing
        ' statement instead of ending the import.
        On Error Resume Next
        Dim objNode0, objNode, objNode1 As XmlNode
        ' The "//" form searches the whole document, and the prefix in strVar has to be one that
        ' is registered in nsmgr for the query to resolve.
        objNode0 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        ' If the schedule is absent, the loss grid keeps whatever it already held.
        If objNode0 Is Nothing Then Exit Sub
        If objNode0.HasChildNodes Then
            For Each objNode In objNode0.ChildNodes
                If Not objNode Is Nothing Then

                    ' Rows run from the oldest year (8th previous, row 0) through the previous
                    ' year (row 7), then the total of earlier years (8), the adjusted total (9),
                    ' the current-year loss (10) and the summary total (11).
                    Select Case objNode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY" : x = 0
                        Case "LossCFFromPrev7thYearFromAY" : x = 1
                        Case "LossCFFromPrev6thYearFromAY" : x = 2
                        Case "LossCFFromPrev5thYearFromAY" : x = 3
                        Case "LossCFFromPrev4thYearFromAY" : x = 4
                        Case "LossCFFromPrev3rdYearFromAY" : x = 5
                        Case "LossCFFromPrev2ndYearFromAY" : x = 6
                        Case "LossCFFromPrevYrToAY" : x = 7
                        Case "TotalOfBFLossesEarlierYrs" : x = 8
                        Case "AdjTotBFLossInBFLA" : x = 9
                        Case "CurrentAYloss" : x = 10
                        Case "TotalLossCFSummary" : x = 11
                    End Select

                    ' Only the first child of each year element is examined. For example,
                    ' LossCFFromPrev2ndYearFromAY sets x = 6, so its HPLossCF value of 1500 lands
                    ' in row 6, column 2.
                    Select Case objNode.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If objNode.ChildNodes(0).HasChildNodes Then
                                For Each objNode1 In objNode.ChildNodes(0).ChildNodes
                                    If Not objNode1 Is Nothing Then

                                        Select Case objNode1.Name.Replace(strVar, "")
                                            ' The filing date is re-rendered day first. For
                                            ' example, "2019-07-31" becomes "31/07/2019" in column
                                            ' 1.
                                            Case "DateOfFiling" : sprBfCfLosses_Sheet1.Cells.Item(x, 1).Text = Format(CDate(objNode1.InnerText), "dd/MM/yyyy")
                                            ' Val reads the leading numeric text as a Double and
                                            ' gives 0 for non-numeric text. Option Strict Off lets
                                            ' that Double be assigned to Text without an explicit
                                            ' conversion.
                                            Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 2).Text = Val(objNode1.InnerText)
                                            Case "BusLossOthThanSpecLossCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 3).Text = Val(objNode1.InnerText)
                                            Case "LossFrmSpecBusCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 4).Text = Val(objNode1.InnerText)
                                            Case "LossFrmSpecifiedBusCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 5).Text = Val(objNode1.InnerText)
                                            Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 6).Text = Val(objNode1.InnerText)
                                            Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 7).Text = Val(objNode1.InnerText)
                                            Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells.Item(x, 8).Text = Val(objNode1.InnerText)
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
    ''' Imports four schedules in turn: UD, 10A, 10AA and ICDS. A missing UD, 10A or 10AA section is
    ''' skipped and the next one is still read. A missing ICDS section ends the method before the
    ''' ICDS change handler runs.
    ''' </summary>
    Private Sub ImportITR4ScheduleUD_10A_10AA()
        On Error Resume Next

        ' i is the next grid row for a ScheduleUD entry. Row 0 holds the current-year values, so
        ' entries start at row 1.
        Dim i As Integer
        Dim objNode0, objNode, objNode1 As XmlNode

        '''''''''''''''''''''''''''''''Schedule UD'''''''''''''''''''''''''''''''
        i = 1
        objNode0 = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        If Not objNode0 Is Nothing Then
            If objNode0.HasChildNodes Then
                For Each objNode In objNode0.ChildNodes
                    If Not objNode Is Nothing Then

                        Select Case objNode.Name.Replace(strVar, "")
                            ' Current-year values fill row 0 in columns 0, 3 and 6, the same
                            ' columns that the detail rows use for year, depreciation carried
                            ' forward and allowance carried forward.
                            Case "CurrAssYr" : sprSchUD_Sheet1.Cells.Item(0, 0).Text = objNode.InnerText
                            Case "CurBalCFNY" : sprSchUD_Sheet1.Cells.Item(0, 3).Text = objNode.InnerText
                            Case "CurAllowBalCFNY" : sprSchUD_Sheet1.Cells.Item(0, 6).Text = objNode.InnerText

                            Case "ScheduleUD"
                                If objNode.HasChildNodes Then
                                    ' The grid gains a row whenever i reaches its last row, which
                                    ' keeps one spare row at the bottom. For example, with
                                    ' RowCount 3 and i = 2, RowCount becomes 4 before row 2 is
                                    ' written.
                                    If i >= sprSchUD_Sheet1.RowCount - 1 Then sprSchUD_Sheet1.RowCount += 1
                                    For Each objNode1 In objNode.ChildNodes
                                        If Not objNode1 Is Nothing Then
                                            Select Case objNode1.Name.Replace(strVar, "")
                                                Case "AssYr" : sprSchUD_Sheet1.Cells.Item(i, 0).Text = objNode1.InnerText
                                                Case "AmtBFUD" : sprSchUD_Sheet1.Cells.Item(i, 1).Text = objNode1.InnerText
                                                Case "AmtDeprSOCY" : sprSchUD_Sheet1.Cells.Item(i, 2).Text = objNode1.InnerText
                                                Case "BalCFNY" : sprSchUD_Sheet1.Cells.Item(i, 3).Text = objNode1.InnerText
                                                Case "AmtBFUAllow" : sprSchUD_Sheet1.Cells.Item(i, 4).Text = objNode1.InnerText
                                                Case "AmtAllowSOCY" : sprSchUD_Sheet1.Cells.Item(i, 5).Text = objNode1.InnerText
                                                Case "AllowBalCFNY" : sprSchUD_Sheet1.Cells.Item(i, 6).Text = objNode1.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The row counter advances only for entries that have
                                    ' children, so empty ScheduleUD elements take no row.
                                    i += 1
                                End If

                            ' Schedule totals go to text boxes rather than grid cells, and Val
                            ' turns non-numeric text into 0.
                            Case "TotBFUDepritAmt" : txtUD1.Text = Val(objNode.InnerText)
                            Case "TotCurYrdepritSetoffInc" : txtUD2.Text = Val(objNode.InnerText)
                            Case "TotDepritBalCFNY" : txtUD3.Text = Val(objNode.InnerText)
                            Case "TotBFUAllowAmt" : txtUD4.Text = Val(objNode.InnerText)
                            Case "TotCurYrAllowSetoffInc" : txtUD5.Text = Val(objNode.InnerText)
                            Case "TotalBalCFNY" : txtUD6.Text = Val(objNode.InnerText)
                        End Select
                    End If
                Next
            End If
        End If

        '''''''''''''''''''''''''''''''Schedule 10A'''''''''''''''''''''''''''''''
        i = 1
        ' Schedule 10A is read from the path DeductSEZ > DedUs10Detail > Undertaking >
        ' DedFromUndertakingWithAy, and the counter i plays no part here.
        objNode0 = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10A", nsmgr)
        If Not objNode0 Is Nothing Then
            If objNode0.HasChildNodes Then
                For Each objNode In objNode0.ChildNodes
                    If Not objNode Is Nothing Then

                        Select Case objNode.Name.Replace(strVar, "")

                            Case "DeductSEZ"
                                If objNode.HasChildNodes Then
                                    For Each objNode1 In objNode.ChildNodes
                                        If Not objNode1 Is Nothing Then

                                            Select Case objNode1.Name.Replace(strVar, "")
                                                Case "DedUs10Detail"

                                                    If objNode1.HasChildNodes Then
                                                        Dim objNode2 As XmlNode
                                                        For Each objNode2 In objNode1.ChildNodes

                                                            Select Case objNode2.Name.Replace(strVar, "")
                                                                Case "Undertaking"
                                                                    If objNode2.HasChildNodes Then
                                                                        ' The grid is resized to the number of entries only
                                                                        ' when there are more than 3, so smaller lists keep
                                                                        ' the grid's current row count. Grid row j is the
                                                                        ' entry's child index, so a child with another name
                                                                        ' leaves its row untouched.
                                                                        If objNode2.ChildNodes.Count > 3 Then sprSch10A_Sheet1.RowCount = objNode2.ChildNodes.Count
                                                                        Dim objNode3 As XmlNode
                                                                        For j As Integer = 0 To objNode2.ChildNodes.Count - 1
                                                                            objNode3 = objNode2.ChildNodes(j)
                                                                            If Not objNode3 Is Nothing Then
                                                                                Select Case objNode3.Name.Replace(strVar, "")
                                                                                    Case "DedFromUndertakingWithAy"
                                                                                        ' The year and the amount are taken by position,
                                                                                        ' from the entry's first and second child, not by
                                                                                        ' element name.
                                                                                        sprSch10A_Sheet1.Cells(j, 0).Text = objNode3.ChildNodes(0).InnerText
                                                                                        sprSch10A_Sheet1.Cells(j, 1).Text = objNode3.ChildNodes(1).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                ' The section total is shown separately from the
                                                                ' per-undertaking rows.
                                                                Case "TotalDedUs10Sub" : txtTotal10A.Text = Val(objNode2.InnerText)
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
        End If

        '''''''''''''''''''''''''''''''Schedule 10AA'''''''''''''''''''''''''''''''
        i = 1
        ' Schedule 10AA follows the same path and rules as 10A, but writes to its own grid and
        ' total box.
        objNode0 = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If Not objNode0 Is Nothing Then
            If objNode0.HasChildNodes Then
                For Each objNode In objNode0.ChildNodes
                    If Not objNode Is Nothing Then

                        Select Case objNode.Name.Replace(strVar, "")

                            Case "DeductSEZ"
                                If objNode.HasChildNodes Then
                                    For Each objNode1 In objNode.ChildNodes
                                        If Not objNode1 Is Nothing Then

                                            Select Case objNode1.Name.Replace(strVar, "")
                                                Case "DedUs10Detail"

                                                    If objNode1.HasChildNodes Then
                                                        Dim objNode2 As XmlNode
                                                        For Each objNode2 In objNode1.ChildNodes

                                                            Select Case objNode2.Name.Replace(strVar, "")
                                                                Case "Undertaking"
                                                                    If objNode2.HasChildNodes Then
                                                                        ' As for 10A, this grid is resized only when there
                                                                        ' are more than 3 entries, and each row matches its
                                                                        ' entry's child index.
                                                                        If objNode2.ChildNodes.Count > 3 Then sprSch10AA_Sheet1.RowCount = objNode2.ChildNodes.Count
                                                                        Dim objNode3 As XmlNode
                                                                        For j As Integer = 0 To objNode2.ChildNodes.Count - 1
                                                                            objNode3 = objNode2.ChildNodes(j)
                                                                            If Not objNode3 Is Nothing Then
                                                                                Select Case objNode3.Name.Replace(strVar, "")
                                                                                    Case "DedFromUndertakingWithAy"
                                                                                        sprSch10AA_Sheet1.Cells(j, 0).Text = objNode3.ChildNodes(0).InnerText
                                                                                        sprSch10AA_Sheet1.Cells(j, 1).Text = objNode3.ChildNodes(1).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "TotalDedUs10Sub" : txtTotal10AA.Text = Val(objNode2.InnerText)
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
        End If

        '''''''''''''''''''''''''''''''Schedule ICDS'''''''''''''''''''''''''''''''

        objNode0 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        ' Leaving here when ICDS is absent also skips the sprSchICDS_Change call at the end.
        If objNode0 Is Nothing Then Exit Sub
        If objNode0.HasChildNodes Then
            ' The grid row is the child's index. Each recognised element writes a fixed label in
            ' column 0 and its text in column 1. An unrecognised child writes nothing, but it
            ' still takes up its row.
            For j As Integer = 0 To objNode0.ChildNodes.Count - 1
                objNode = objNode0.ChildNodes(j)
                If Not objNode Is Nothing Then

                    Select Case objNode.Name.Replace(strVar, "")
                        ' For example, if AccPolicyAmt is the third child, row 2 gets "Accounting
                        ' Policies" and its amount.
                        Case "AccPolicyAmt" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Accounting Policies" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "InventoriesValue" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Valuation of Inventories" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "ConstContractsAmt" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Construction Contracts" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "RevenueRcgAmt" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Revenue Recognition" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "TangibleFixedAsset" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Tangible Fixed Assets" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "ForeignExgRates" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Changes in Foreign Exchange Rates" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "GovtGrants" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Government Grants" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "Securities" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Securities" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "BorrowingCosts" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Borrowing Costs" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText
                        Case "ProvAssets" : sprSchICDS_Sheet1.Cells.Item(j, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets" : sprSchICDS_Sheet1.Cells.Item(j, 1).Text = objNode.InnerText

                    End Select
                End If
                ' The grid grows by one row once j reaches its last row, so there is always a row
                ' for the next child and one spare row at the end.
                If j >= sprSchICDS_Sheet1.RowCount - 1 Then sprSchICDS_Sheet1.RowCount += 1
            Next
        End If
        ' Runs the grid's change handler with no sender or event arguments, as if the grid had
        ' been edited, once all ICDS rows are filled.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub

End Class
