' Fills two spreadsheet grids on the form from an XML document. One routine copies the
' current-year loss set-off schedule into sprCurrYearSetoff_Sheet1, and the other copies the
' brought-forward loss set-off schedule into sprSetoffBfLosses_Sheet1. Each one finds a root
' element by XPath and walks its direct children, turning each child's name (with the prefix
' removed) into a grid row and each grandchild's name into a grid column. Totals nodes are handled
' inside the name switch and marked with row -1, so the per-head loop skips them. The caller
' passes the loaded document, the element prefix and a namespace manager that can resolve it.
Imports System.Xml 'Needed for XMl
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies the current-year loss set-off schedule into sprCurrYearSetoff_Sheet1. In that grid,
    ''' rows 1 to 12 are income heads, row 0 holds the current-year loss totals, row 13 the amounts
    ''' set off and row 14 the balances left.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim lngRelatedRow As Integer
        ' With Resume Next, any runtime error, such as a missing child node, is ignored and
        ' execution goes on at the next statement. A partial import therefore keeps the cells
        ' already filled.
        On Error Resume Next
        Dim CalcVal As Integer = 0
        ' The XPath searches at any depth for the prefix joined to the root name. For example,
        ' strVar "x:" and RootNodeName "CYLA" give "//x:CYLA", which is resolved through nsmgr,
        ' and only the first match is used.
        Dim xmlRoot As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlRoot Is Nothing Then
            Exit Sub
        End If
        If xmlRoot.HasChildNodes Then
            Dim nodeCY As XmlNode
            ' Children are visited in document order, so a head that appears twice overwrites its
            ' row with the later values.
            For intC As Integer = 0 To xmlRoot.ChildNodes.Count - 1
                nodeCY = xmlRoot.ChildNodes.Item(intC)
                If nodeCY IsNot Nothing Then
                    ' Replace removes every occurrence of the prefix from the element name before
                    ' matching, so "x:Salary" becomes "Salary".
                    Select Case nodeCY.Name.Replace(strVar, "")
                        Case "Salary"
                            ' Income heads map to grid rows 1 through 12 in schedule order; row 0
                            ' is kept for the TotalCurYr figures written below.
                            lngRelatedRow = 1
                        Case "HP"
                            lngRelatedRow = 2
                        Case "BusProfExclSpecProf"
                            lngRelatedRow = 3
                        Case "SpeculativeInc"
                            lngRelatedRow = 4
                        Case "SpecifiedInc"
                            lngRelatedRow = 5
                        Case "STCG15Per"
                            lngRelatedRow = 6
                        Case "STCG30Per"
                            lngRelatedRow = 7
                        Case "STCGAppRate"
                            lngRelatedRow = 8
                        Case "LTCG10Per"
                            lngRelatedRow = 9
                        Case "LTCG20Per"
                            lngRelatedRow = 10
                        Case "OthSrcExclRaceHorse"
                            lngRelatedRow = 11
                        Case "OthSrcRaceHorse"
                            lngRelatedRow = 12
                        Case "TotalCurYr"
                            ' -1 marks a totals node whose children are written here directly,
                            ' which keeps it out of the per-head loop after the switch.
                            lngRelatedRow = -1
                            ' Each totals child is matched by name, so the order of these children
                            ' in the XML does not matter, and names not listed are skipped.
                            If nodeCY.HasChildNodes Then
                                For intCS As Integer = 0 To nodeCY.ChildNodes.Count - 1
                                    If nodeCY.ChildNodes(intCS) IsNot Nothing Then
                                        Select Case nodeCY.ChildNodes(intCS).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val parses the leading numeric part of the text
                                                ' and gives 0 for empty or non-numeric text, e.g.
                                                ' "1500" gives 1500 and "" gives 0. Columns 2, 3 and
                                                ' 4 hold house property, business and other-source
                                                ' losses in every row.
                                                Me.sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(nodeCY.ChildNodes(intCS).InnerText)
                                            Case "TotBusLoss"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(nodeCY.ChildNodes(intCS).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(nodeCY.ChildNodes(intCS).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotalLossSetOff"
                            lngRelatedRow = -1
                            If nodeCY.HasChildNodes Then
                                For cs As Integer = 0 To nodeCY.ChildNodes.Count - 1
                                    If nodeCY.ChildNodes(cs) IsNot Nothing Then
                                        Select Case nodeCY.ChildNodes(cs).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                ' Row 13 sits just below the twelve head rows and
                                                ' holds, for each loss column, the total amount set
                                                ' off.
                                                Me.sprCurrYearSetoff_Sheet1.Cells(13, 2).Text = Val(nodeCY.ChildNodes(cs).InnerText)
                                            Case "TotBusLossSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(13, 3).Text = Val(nodeCY.ChildNodes(cs).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(13, 4).Text = Val(nodeCY.ChildNodes(cs).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LossRemAftSetOff"
                            lngRelatedRow = -1
                            If nodeCY.HasChildNodes Then
                                For intCF As Integer = 0 To nodeCY.ChildNodes.Count - 1
                                    If nodeCY.ChildNodes(intCF) IsNot Nothing Then
                                        Select Case nodeCY.ChildNodes(intCF).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                ' Row 14 holds the loss still left in each column
                                                ' after set-off.
                                                Me.sprCurrYearSetoff_Sheet1.Cells(14, 2).Text = Val(nodeCY.ChildNodes(intCF).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(14, 3).Text = Val(nodeCY.ChildNodes(intCF).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(14, 4).Text = Val(nodeCY.ChildNodes(intCF).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                    ' Only head nodes get past this test; -1 and any value outside 1 to 12 skip
                    ' the column copy.
                    If lngRelatedRow >= 1 And lngRelatedRow <= 12 Then
                        If nodeCY.HasChildNodes Then
                            ' Column values are read only from the children of the head's first
                            ' child; any other children of the head are ignored.
                            For xCount As Integer = 0 To nodeCY.ChildNodes(0).ChildNodes.Count - 1
                                Dim nodeInfo As XmlNode = nodeCY.ChildNodes(0).ChildNodes(xCount)
                                If nodeInfo IsNot Nothing Then
                                    Select Case nodeInfo.Name.Replace(strVar, "")
                                        ' Column 1 is the income under the head before set-off and
                                        ' column 5 the income left after it; columns 2 to 4 line
                                        ' up with the totals rows written above.
                                        Case "IncOfCurYrUnderThatHead"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(lngRelatedRow, 1).Text = Val(nodeInfo.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(lngRelatedRow, 2).Text = Val(nodeInfo.InnerText)
                                        Case "BusLossSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(lngRelatedRow, 3).Text = Val(nodeInfo.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(lngRelatedRow, 4).Text = Val(nodeInfo.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(lngRelatedRow, 5).Text = Val(nodeInfo.InnerText)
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
    ''' Copies the brought-forward loss set-off schedule into sprSetoffBfLosses_Sheet1 in the same
    ''' way. Here head rows start at 0, the totals of amounts set off go to row 12, and the
    ''' remaining income total goes to row 13, column 5.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim lngRelatedRow As Integer
        ' Errors are suppressed here too. If IncomeOfCurrYrAftCYLABFLA has no child, for instance,
        ' the failing assignment is skipped and cell (13, 5) stays unchanged.
        On Error Resume Next
        Dim CalcVal As Integer = 0
        Dim xmlRoot As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If xmlRoot Is Nothing Then
            Exit Sub
        End If
        If xmlRoot.HasChildNodes Then
            Dim nodeCY As XmlNode
            For intC As Integer = 0 To xmlRoot.ChildNodes.Count - 1
                nodeCY = xmlRoot.ChildNodes.Item(intC)
                If nodeCY IsNot Nothing Then
                    Select Case nodeCY.Name.Replace(strVar, "")
                        Case "Salary"
                            ' Head rows here are one lower than in ImportScheduleCYLA: Salary is
                            ' row 0 and OthSrcRaceHorse is row 11, because this grid has no totals
                            ' row above the heads.
                            lngRelatedRow = 0
                        Case "HP"
                            lngRelatedRow = 1
                        Case "BusProfExclSpecProf"
                            lngRelatedRow = 2
                        Case "SpeculativeInc"
                            lngRelatedRow = 3
                        Case "SpecifiedInc"
                            lngRelatedRow = 4
                        Case "STCG15Per"
                            lngRelatedRow = 5
                        Case "STCG30Per"
                            lngRelatedRow = 6
                        Case "STCGAppRate"
                            lngRelatedRow = 7
                        Case "LTCG10Per"
                            lngRelatedRow = 8
                        Case "LTCG20Per"
                            lngRelatedRow = 9
                        Case "OthSrcExclRaceHorse"
                            lngRelatedRow = 10
                        Case "OthSrcRaceHorse"
                            lngRelatedRow = 11
                        Case "TotalBFLossSetOff"
                            lngRelatedRow = -1
                            If nodeCY.HasChildNodes Then
                                For c As Integer = 0 To nodeCY.ChildNodes.Count - 1
                                    If nodeCY.ChildNodes(c) IsNot Nothing Then
                                        Select Case nodeCY.ChildNodes(c).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                ' Row 12 directly follows the heads. These cells are
                                                ' set through Value, so the number from Val is
                                                ' stored as a number, while the head rows below
                                                ' receive it through Text.
                                                Me.sprSetoffBfLosses_Sheet1.Cells(12, 2).Value = Val(nodeCY.ChildNodes.Item(c).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                Me.sprSetoffBfLosses_Sheet1.Cells(12, 3).Value = Val(nodeCY.ChildNodes.Item(c).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                Me.sprSetoffBfLosses_Sheet1.Cells(12, 4).Value = Val(nodeCY.ChildNodes(c).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' The first child's inner text is the single figure for income left
                            ' after both set-offs, and it goes into the last column of row 13.
                            Me.sprSetoffBfLosses_Sheet1.Cells(13, 5).Value = Val(nodeCY.ChildNodes.Item(0).InnerText)
                            lngRelatedRow = -1
                    End Select
                    ' The range 0 to 11 matches the head rows above; totals nodes set -1 and fall
                    ' outside it.
                    If lngRelatedRow >= 0 And lngRelatedRow <= 11 Then
                        If nodeCY.HasChildNodes Then
                            For xCount As Integer = 0 To nodeCY.ChildNodes(0).ChildNodes.Count - 1
                                If nodeCY.ChildNodes(0).ChildNodes(xCount) IsNot Nothing Then
                                    Select Case nodeCY.ChildNodes(0).ChildNodes(xCount).Name.Replace(strVar, "")
                                        ' Column 1 takes the head income carried from the
                                        ' current-year schedule. Columns 2 to 4 take the
                                        ' brought-forward loss, unabsorbed depreciation and
                                        ' allowance set off, and column 5 takes the income
                                        ' remaining.
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(lngRelatedRow, 1).Text = Val(nodeCY.ChildNodes(0).ChildNodes(xCount).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(lngRelatedRow, 2).Text = Val(nodeCY.ChildNodes(0).ChildNodes(xCount).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(lngRelatedRow, 3).Text = Val(nodeCY.ChildNodes(0).ChildNodes(xCount).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(lngRelatedRow, 4).Text = Val(nodeCY.ChildNodes(0).ChildNodes(xCount).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(lngRelatedRow, 5).Text = Val(nodeCY.ChildNodes(0).ChildNodes(xCount).InnerText)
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
