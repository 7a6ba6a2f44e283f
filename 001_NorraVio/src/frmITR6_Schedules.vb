' Copies two loss set-off schedules from an XML return into the form's spreadsheet grids. Each
' method finds its schedule element anywhere in the document and walks its direct children. It
' maps each income-head child to a grid row, then reads the values under that child's first child
' element into columns chosen by element name. Total rows have fixed row numbers and are filled
' straight from their own children. Element names are matched after removing strVar, and each text
' value goes through Val before being stored in a cell.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Current-year schedule layout: income heads fill rows 1 to 11, the current-year loss totals
    ''' fill row 0, the set-off totals fill row 12 and the remaining losses fill row 13. Columns 1
    ''' to 5 hold income, the three loss set-offs and the income after set-off.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String,
                                ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Add Current Year's Losses to Be Set-off
        Dim intCurField As Integer
        ' Any failing statement is skipped and execution moves on. A malformed or missing node
        ' therefore leaves its cells unchanged instead of stopping the import.
        On Error Resume Next
        Dim i As Integer = 0
        Dim XmlNodeNameIdentifier As XmlNode
        ' The "//" path returns the first matching element at any depth. If strVar carries a
        ' namespace prefix, nsmgr must define it, or the lookup fails.
        XmlNodeNameIdentifier = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If XmlNodeNameIdentifier Is Nothing Then Exit Sub
        If XmlNodeNameIdentifier.HasChildNodes Then
            Dim i1 As Integer
            For i1 = 0 To XmlNodeNameIdentifier.ChildNodes.Count - 1
                Dim childNode As XmlNode
                childNode = XmlNodeNameIdentifier.ChildNodes(i1)
                ' Reset for each child, so a child that matches no head cannot reuse the previous
                ' child's row.
                intCurField = -1
                If Not childNode Is Nothing Then
                    ' Replace removes every occurrence of strVar, not only a leading one. For
                    ' example, with strVar "p:", the name "p:HP" compares as "HP".
                    Select Case childNode.Name.Replace(strVar, "").ToString
                        Case "HP" : intCurField = 1
                        Case "BusProfExclSpecProf" : intCurField = 2
                        Case "SpeculationIncome" : intCurField = 3
                        Case "SpecifiedBusIncome" : intCurField = 4
                        Case "STCG15Per" : intCurField = 5
                        Case "STCG30Per" : intCurField = 6
                        Case "STCGAppRate" : intCurField = 7
                        Case "LTCG10Per" : intCurField = 8
                        Case "LTCG20Per" : intCurField = 9
                        Case "OthSrcExclRaceHorseLottery" : intCurField = 10
                        Case "ProfitFrmRaceHorse" : intCurField = 11
                        ' intCurField stays -1 here, so the per-head block below is skipped. The
                        ' three totals are read from this node's direct children into row 0.
                        Case "TotalCurYr"
                            If childNode.HasChildNodes Then
                                Dim i2 As Integer
                                For i2 = 0 To childNode.ChildNodes.Count - 1
                                    If childNode.ChildNodes(i2) IsNot Nothing Then
                                        Select Case childNode.ChildNodes(i2).Name.Replace(strVar, "").ToString
                                            Case "TotHPlossCurYr" : sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotBusLoss" : sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse" : sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = Val(childNode.ChildNodes(i2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Row 12 lies outside the 0 to 11 range tested below. This node's direct
                        ' children are therefore written only by this case, to columns 2 to 4.
                        Case "TotalLossSetOff"
                            intCurField = 12
                            If childNode.HasChildNodes Then
                                Dim i2 As Integer
                                For i2 = 0 To childNode.ChildNodes.Count - 1
                                    If childNode.ChildNodes(i2) IsNot Nothing Then
                                        Select Case childNode.ChildNodes(i2).Name.Replace(strVar, "").ToString
                                            Case "TotHPlossCurYrSetoff" : sprCurrYearSetoff_Sheet1.Cells(12, 2).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotBusLossSetoff" : sprCurrYearSetoff_Sheet1.Cells(12, 3).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff" : sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(childNode.ChildNodes(i2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Balances after set-off go to row 13. As with row 12, the range check
                        ' below keeps the per-head block from running again.
                        Case "LossRemAftSetOff"
                            intCurField = 13
                            If childNode.HasChildNodes Then
                                Dim i2 As Integer
                                For i2 = 0 To childNode.ChildNodes.Count - 1
                                    If childNode.ChildNodes(i2) IsNot Nothing Then
                                        Select Case childNode.ChildNodes(i2).Name.Replace(strVar, "").ToString
                                            Case "BalHPlossCurYrAftSetoff" : sprCurrYearSetoff_Sheet1.Cells(13, 2).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "BalBusLossAftSetoff" : sprCurrYearSetoff_Sheet1.Cells(13, 3).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff" : sprCurrYearSetoff_Sheet1.Cells(13, 4).Value = Val(childNode.ChildNodes(i2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case Else : intCurField = -1
                    End Select
                    ' Only the income-head rows pass this test. The total rows 12 and 13 are
                    ' excluded, and -1 covers unknown names and TotalCurYr.
                    If intCurField >= 0 And intCurField <= 11 Then 'Change From 9 to 11 For Deduction MCL and MFL
                        If childNode.HasChildNodes Then
                            Dim i2 As Integer
                            ' Values are read from the first child of the head element, not from
                            ' the head itself. The schedule must therefore nest one wrapper
                            ' element under each head. If that first child is a text node, it has
                            ' no children and nothing is written.
                            For i2 = 0 To childNode.ChildNodes(0).ChildNodes.Count - 1
                                Dim childNode1 As XmlNode
                                childNode1 = childNode.ChildNodes(0).ChildNodes(i2)
                                If Not childNode1 Is Nothing Then
                                    Select Case childNode1.Name.Replace(strVar, "").ToString
                                        ' Val keeps only a leading number. For example,
                                        ' IncOfCurYrUnderThatHead text "5000" under HP puts 5000
                                        ' in cell (1, 1), text "12a" gives 12, and empty text
                                        ' gives 0.
                                        Case "IncOfCurYrUnderThatHead" : sprCurrYearSetoff_Sheet1.Cells(intCurField, 1).Value = Val(childNode1.InnerText)
                                        Case "HPlossCurYrSetoff" : sprCurrYearSetoff_Sheet1.Cells(intCurField, 2).Value = Val(childNode1.InnerText)
                                        Case "BusLossSetoff" : sprCurrYearSetoff_Sheet1.Cells(intCurField, 3).Value = Val(childNode1.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff" : sprCurrYearSetoff_Sheet1.Cells(intCurField, 4).Value = Val(childNode1.InnerText)
                                        Case "IncOfCurYrAfterSetOff" : sprCurrYearSetoff_Sheet1.Cells(intCurField, 5).Value = Val(childNode1.InnerText)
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
    ''' Brought-forward schedule layout: the same heads start at row 0, one row above the
    ''' current-year grid. Set-off totals fill row 11, and the income after both set-offs goes to
    ''' row 12, column 5.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String,
                            ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'Set off of Current Year Losses against Brought Forward Losses (viii)
        Dim intCurField As Integer
        ' As above, an error skips only the failing statement, so the remaining children are still
        ' processed.
        On Error Resume Next
        Dim i As Integer = 0
        Dim XmlNodeNameIdentifier As XmlNode
        XmlNodeNameIdentifier = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If XmlNodeNameIdentifier Is Nothing Then Exit Sub
        If XmlNodeNameIdentifier.HasChildNodes Then
            Dim i1 As Integer
            For i1 = 0 To XmlNodeNameIdentifier.ChildNodes.Count - 1
                Dim childNode As XmlNode
                childNode = XmlNodeNameIdentifier.ChildNodes(i1)
                intCurField = -1
                If Not childNode Is Nothing Then
                    Select Case childNode.Name.Replace(strVar, "").ToString
                        Case "HP" : intCurField = 0
                        Case "BusProfExclSpecProf" : intCurField = 1
                        Case "SpeculationIncome" : intCurField = 2
                        Case "SpecifiedBusIncome" : intCurField = 3
                        Case "STCG15Per" : intCurField = 4
                        Case "STCG30Per" : intCurField = 5
                        Case "STCGAppRate" : intCurField = 6
                        Case "LTCG10Per" : intCurField = 7
                        Case "LTCG20Per" : intCurField = 8
                        ' The name matched here is OthSrcExclRaceHorse, not the spelling used in
                        ' the current-year schedule. Each schedule's own tag must be kept when
                        ' either list is edited.
                        Case "OthSrcExclRaceHorse" : intCurField = 9
                        Case "ProfitFrmRaceHorse" : intCurField = 10
                        ' intCurField stays -1, so these totals come only from this node's direct
                        ' children. They go into row 11, columns 2 to 4.
                        Case "TotalBFLossSetOff"
                            If childNode.HasChildNodes Then
                                Dim i2 As Integer
                                For i2 = 0 To childNode.ChildNodes.Count - 1
                                    If childNode.ChildNodes(i2) IsNot Nothing Then
                                        Select Case childNode.ChildNodes(i2).Name.Replace(strVar, "").ToString
                                            Case "TotBFLossSetoff" : sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotUnabsorbedDeprSetoff" : sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(childNode.ChildNodes(i2).InnerText)
                                            Case "TotAllUs35cl4Setoff" : sprSetoffBfLosses_Sheet1.Cells(11, 4).Value = Val(childNode.ChildNodes(i2).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Only the first child's text is used. If the element has no children,
                        ' this statement errors, is skipped, and cell (12, 5) keeps its old value.
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(12, 5).Value = Val(childNode.ChildNodes(0).InnerText)
                            intCurField = -1
                        Case Else : intCurField = -1
                    End Select
                    ' Heads occupy rows 0 to 10 in this grid. The upper bound is one lower than in
                    ' the current-year check.
                    If intCurField >= 0 And intCurField <= 10 Then
                        If childNode.HasChildNodes Then
                            Dim i2 As Integer
                            ' As in the current-year schedule, values sit one level down, under
                            ' the head's first child element.
                            For i2 = 0 To childNode.ChildNodes(0).ChildNodes.Count - 1
                                If childNode.ChildNodes(0).ChildNodes(i2) IsNot Nothing Then
                                    Select Case childNode.ChildNodes(0).ChildNodes(i2).Name.Replace(strVar, "").ToString
                                        ' For example, IncOfCurYrUndHeadFromCYLA text "3000" under
                                        ' SpeculationIncome sets cell (2, 1) to 3000. The name
                                        ' suggests this column repeats the current-year result for
                                        ' that head.
                                        Case "IncOfCurYrUndHeadFromCYLA" : sprSetoffBfLosses_Sheet1.Cells(intCurField, 1).Value = Val(childNode.ChildNodes(0).ChildNodes(i2).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff" : sprSetoffBfLosses_Sheet1.Cells(intCurField, 2).Value = Val(childNode.ChildNodes(0).ChildNodes(i2).InnerText)
                                        Case "BFUnabsorbedDeprSetoff" : sprSetoffBfLosses_Sheet1.Cells(intCurField, 3).Value = Val(childNode.ChildNodes(0).ChildNodes(i2).InnerText)
                                        Case "BFAllUs35Cl4Setoff" : sprSetoffBfLosses_Sheet1.Cells(intCurField, 4).Value = Val(childNode.ChildNodes(0).ChildNodes(i2).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses" : sprSetoffBfLosses_Sheet1.Cells(intCurField, 5).Value = Val(childNode.ChildNodes(0).ChildNodes(i2).InnerText)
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
