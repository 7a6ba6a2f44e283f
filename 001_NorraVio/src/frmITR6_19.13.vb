' Copies two loss set-off schedules from an imported XML return into two sheets on the form, one
' row per income head and one column per amount. Each routine finds its schedule node, matches
' each child element's name (with the strVar prefix removed) to a row index in vRow, then copies
' the amounts under that child into fixed columns of that row. Total and balance elements are
' written directly into fixed rows. All values go through Val, and On Error Resume Next lets a bad
' node or cell write skip only that statement.
Imports System.Xml
Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 from the ScheduleCYLA element. Income heads go to rows 1 to
    ''' 15, the TotalCurYr figures to row 0, TotalLossSetOff to row 16 and LossRemAftSetOff to row
    ''' 17.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim vRow As Integer
        ' Any runtime error, such as indexing a child that is not there, skips only the failing
        ' statement, so a partial or malformed schedule still imports whatever can be read.
        On Error Resume Next
        Dim k As Integer = 0
        ' The "//" search returns the first matching element anywhere in the document, resolving
        ' any prefix in strVar through nsmgr. If there is no such element, the sheet is left
        ' untouched.
        Dim xmlnode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If xmlnode Is Nothing Then Exit Sub
        If xmlnode.HasChildNodes Then
            Dim NodeScheduleCYLA As XmlNode
            ' Children are visited in document order. Each head sets vRow here, and the shared
            ' block after the Select then copies its amounts.
            For k = 0 To xmlnode.ChildNodes.Count - 1
                NodeScheduleCYLA = xmlnode.ChildNodes(k)
                If Not NodeScheduleCYLA Is Nothing Then
                    ' strVar is stripped from the element name so that a prefixed name matches the
                    ' same Case labels as a bare one.
                    Select Case NodeScheduleCYLA.Name.Replace(strVar, "")
                        Case "TotalCurYr" ' PARAMETERISED TABLE
                            ' TotalCurYr holds the three current-year loss totals directly as
                            ' children. They land in row 0, columns 2 to 4.
                            If NodeScheduleCYLA.HasChildNodes Then
                                For m As Integer = 0 To NodeScheduleCYLA.ChildNodes.Count - 1
                                    If Not NodeScheduleCYLA.ChildNodes(m) Is Nothing Then
                                        Select Case NodeScheduleCYLA.ChildNodes(m).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val reads the leading number of the text, so
                                                ' "45000" gives 45000. Empty or non-numeric text
                                                ' gives 0, and "1,500" gives 1, because Val stops at
                                                ' the comma.
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Heads map to consecutive rows from 1 (HP) to 15 (IncOSDTAA). The row
                        ' order here must match the row layout of the sheet.
                        Case "HP"
                            vRow = 1
                        Case "BusProfExclSpecProf"
                            vRow = 2
                        Case "ProfGainUs115B"
                            vRow = 3
                        Case "SpeculationIncome"
                            vRow = 4
                        Case "SpecifiedBusIncome"
                            vRow = 5
                        Case "STCG15Per"
                            vRow = 6
                        Case "STCG30Per"
                            vRow = 7
                        Case "STCGAppRate"
                            vRow = 8
                        Case "STCGDTAARate"
                            vRow = 9
                        Case "LTCG10Per"
                            vRow = 10
                        Case "LTCG20Per"
                            vRow = 11
                        Case "LTCGDTAARate"
                            vRow = 12
                        Case "OthSrcExclRaceHorseLottery"
                            vRow = 13
                        Case "ProfitFrmRaceHorse"
                            vRow = 14
                        Case "IncOSDTAA"
                            vRow = 15
                        Case "TotalLossSetOff"
                            vRow = -1
                            ' TotalLossSetOff sets vRow to -1 so the shared per-head block skips
                            ' it, and writes its three totals into row 16.
                            If NodeScheduleCYLA.HasChildNodes Then
                                For m As Integer = 0 To NodeScheduleCYLA.ChildNodes.Count - 1
                                    If Not NodeScheduleCYLA.ChildNodes(m) Is Nothing Then
                                        Select Case NodeScheduleCYLA.ChildNodes(m).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 2).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 3).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 4).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LossRemAftSetOff"
                            vRow = -1
                            ' Balances left after set-off go to row 17 in the same three loss
                            ' columns as the totals.
                            If NodeScheduleCYLA.HasChildNodes Then
                                For m As Integer = 0 To NodeScheduleCYLA.ChildNodes.Count - 1
                                    If Not NodeScheduleCYLA.ChildNodes(m) Is Nothing Then
                                        Select Case NodeScheduleCYLA.ChildNodes(m).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 2).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 3).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 4).Value = Val(NodeScheduleCYLA.ChildNodes(m).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case Else
                            ' Unrecognised elements set vRow to -1 so that nothing is written for
                            ' them.
                            vRow = -1
                    End Select
                    ' Only rows 0 to 15 take the per-head columns. Rows 16 and 17, and the value
                    ' -1, were already handled or skipped above.
                    If vRow >= 0 And vRow <= 15 Then
                        If NodeScheduleCYLA.HasChildNodes Then
                            ' Only the first child of the head element is read, and its children
                            ' carry the amounts. For example, HP gives vRow 1, and an
                            ' IncOfCurYrUnderThatHead of "25000" below it sets cell (1, 1) to
                            ' 25000.
                            For m As Integer = 0 To NodeScheduleCYLA.ChildNodes(0).ChildNodes.Count - 1
                                Dim nodeIncChrgble As XmlNode = NodeScheduleCYLA.ChildNodes(0).ChildNodes(m)
                                If Not nodeIncChrgble Is Nothing Then
                                    Select Case nodeIncChrgble.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Columns 1 to 5 are: income of the head, the three
                                            ' loss set-offs in the same column order as the totals
                                            ' rows, and the income after set-off.
                                            sprCurrYearSetoff_Sheet1.Cells(vRow, 1).Value = Val(nodeIncChrgble.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(vRow, 2).Value = Val(nodeIncChrgble.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(vRow, 3).Value = Val(nodeIncChrgble.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(vRow, 4).Value = Val(nodeIncChrgble.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(vRow, 5).Value = Val(nodeIncChrgble.InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    End If

                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Fills sprSetoffBfLosses_Sheet1 from the ScheduleBFLA element. It uses the same head-to-row
    ''' scheme as ImportScheduleCYLA, but starts at row 0 instead of 1, so HP lands one row higher
    ''' here than on the other sheet.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim vRow As Integer
        ' As above, a runtime error skips only the statement that raised it, so a missing child
        ' leaves that cell unchanged without stopping the import.
        On Error Resume Next
        Dim k As Integer = 0
        ' The first ScheduleBFLA element in the document is used. If there is none, the routine
        ' returns without changing the sheet.
        Dim xmlnode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If xmlnode Is Nothing Then Exit Sub
        If xmlnode.HasChildNodes Then
            Dim NodeScheduleBFLA As XmlNode
            For k = 0 To xmlnode.ChildNodes.Count - 1
                NodeScheduleBFLA = xmlnode.ChildNodes(k)
                If Not NodeScheduleBFLA Is Nothing Then
                    Select Case NodeScheduleBFLA.Name.Replace(strVar, "")
                        ' Heads map to rows 0 to 14. The other-sources head here is
                        ' OthSrcExclRaceHorse, not the OthSrcExclRaceHorseLottery name matched on
                        ' the CYLA sheet.
                        Case "HP"
                            vRow = 0
                        Case "BusProfExclSpecProf"
                            vRow = 1
                        Case "ProfGainUs115B"
                            vRow = 2
                        Case "SpeculationIncome"
                            vRow = 3
                        Case "SpecifiedBusIncome"
                            vRow = 4
                        Case "STCG15Per"
                            vRow = 5
                        Case "STCG30Per"
                            vRow = 6
                        Case "STCGAppRate"
                            vRow = 7
                        Case "STCGDTAARate"
                            vRow = 8
                        Case "LTCG10Per"
                            vRow = 9
                        Case "LTCG20Per"
                            vRow = 10
                        Case "LTCGDTAARate"
                            vRow = 11
                        Case "OthSrcExclRaceHorse"
                            vRow = 12
                        Case "ProfitFrmRaceHorse"
                            vRow = 13
                        Case "IncOSDTAA"
                            vRow = 14
                        Case "TotalBFLossSetOff"
                            ' The three totals of brought-forward losses, unabsorbed depreciation
                            ' and the section 35 clause 4 allowance set off go directly into row
                            ' 15, columns 2 to 4.
                            If NodeScheduleBFLA.HasChildNodes Then
                                For m As Integer = 0 To NodeScheduleBFLA.ChildNodes.Count - 1
                                    If Not NodeScheduleBFLA.ChildNodes(m) Is Nothing Then
                                        Select Case NodeScheduleBFLA.ChildNodes(m).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 2).Value = Val(NodeScheduleBFLA.ChildNodes(m).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 3).Value = Val(NodeScheduleBFLA.ChildNodes(m).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 4).Value = Val(NodeScheduleBFLA.ChildNodes(m).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' The final income after both set-offs is read from the first child's
                            ' text into row 16, column 5. If that child is absent, the error skips
                            ' just this write, and vRow still becomes -1.
                            sprSetoffBfLosses_Sheet1.Cells(16, 5).Value = Val(NodeScheduleBFLA.ChildNodes(0).InnerText)
                            vRow = -1
                    End Select
                    ' Only rows 0 to 14 receive the per-head columns. Row 15 and row 16 are filled
                    ' only by their own cases above.
                    If vRow >= 0 And vRow <= 14 Then
                        If NodeScheduleBFLA.HasChildNodes Then
                            ' Amounts are read from the children of the head's first child. For
                            ' example, SpeculationIncome gives vRow 3, and a
                            ' BFlossPrevYrUndSameHeadSetoff of "8000" sets cell (3, 2) to 8000.
                            For m As Integer = 0 To NodeScheduleBFLA.ChildNodes(0).ChildNodes.Count - 1
                                If Not NodeScheduleBFLA.ChildNodes(0).ChildNodes(m) Is Nothing Then
                                    Select Case NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Column 1 holds the income carried in from the
                                            ' current-year set-off, columns 2 to 4 the
                                            ' brought-forward set-offs, and column 5 the income
                                            ' left after them.
                                            sprSetoffBfLosses_Sheet1.Cells(vRow, 1).Value = Val(NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(vRow, 2).Value = Val(NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(vRow, 3).Value = Val(NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(vRow, 4).Value = Val(NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(vRow, 5).Value = Val(NodeScheduleBFLA.ChildNodes(0).ChildNodes(m).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
    End Sub

End Class
