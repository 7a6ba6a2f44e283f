' Two routines copy income set-off schedules from an XML document into two spreadsheet grids on
' the form. Each one finds a root element with an XPath descendant search and walks its direct
' children. It maps each known child name, with the prefix removed, to a grid row. It then writes
' the numeric text of deeper elements into fixed columns of that row. Both routines run under On
' Error Resume Next, so a statement that fails is skipped and the import carries on.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 using the layout rows 0 (totals), 1–15 (one per head), 16
    ''' (set-off totals) and 17 (balances after set-off). strVar is the namespace prefix: it is
    ''' joined onto RootNodeName for the XPath query and removed again from every child name before
    ''' matching.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' t holds the grid row chosen for the current child, and -1 marks a child whose values
        ' were already written by its own case.
        Dim i, t As Integer
        ' A missing child or an out-of-range cell raises an error, and this statement skips it
        ' instead of ending the import, so a partial document fills whatever cells it can.
        On Error Resume Next
        i = 0
        Dim objNodes As XmlNode
        Dim childNode, childnode2 As XmlNode
        ' Returns only the first matching element anywhere in the document; nsmgr must map
        ' strVar's prefix, or the query finds nothing.
        objNodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element the grid keeps whatever it held before.
        If objNodes Is Nothing Then Exit Sub
        If objNodes.HasChildNodes Then
            For i = 0 To objNodes.ChildNodes.Count - 1
                childNode = objNodes.ChildNodes(i)
                If Not childNode Is Nothing Then
                    ' Replace removes every occurrence of strVar, not only a leading one, so with
                    ' strVar "p:" the name "p:HP" becomes "HP" and selects row 2.
                    Select Case childNode.Name.Replace(strVar, "")
                        ' Heads take rows 1 to 15 in schedule order, so "Salary" is row 1 and
                        ' "IncOSDTAA" is row 15; row 0 is kept for the loss totals.
                        Case "Salary"
                            t = 1
                        Case "HP"
                            t = 2
                        Case "BusProfExclSpecProf"
                            t = 3
                        Case "SpeculativeInc"
                            t = 4
                        Case "SpecifiedInc"
                            t = 5
                        Case "STCG15Per"
                            t = 6
                        Case "STCG30Per"
                            t = 7
                        Case "STCGAppRate"
                            t = 8
                        Case "STCGDTAARate"
                            t = 9
                        Case "LTCG10Per"
                            t = 10
                        Case "LTCG20Per"
                            t = 11
                        Case "LTCGDTAARate"
                            t = 12
                        Case "OthSrcExclRaceHorse"
                            t = 13
                        Case "OthSrcRaceHorse"
                            t = 14
                        Case "IncOSDTAA"
                            t = 15
                        ' Total elements set t to -1 so the per-head block below skips them; their
                        ' own children go straight to fixed rows.
                        Case "TotalCurYr"
                            t = -1
                            If childNode.HasChildNodes Then
                                For r = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes(r) Is Nothing Then
                                        Select Case childNode.ChildNodes(r).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val reads the leading number from the text and
                                                ' yields 0 for empty or non-numeric text, so "12abc"
                                                ' gives 12 and "" gives 0.
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).text = Val(childNode.ChildNodes(r).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Set-off totals go to row 16, in the same columns 2–4 as the three loss
                        ' set-offs of each head.
                        Case "TotalLossSetOff"
                            t = -1
                            If childNode.HasChildNodes Then
                                For r = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes(r) Is Nothing Then
                                        Select Case childNode.ChildNodes(r).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 2).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 3).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 4).text = Val(childNode.ChildNodes(r).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        ' Balances left after set-off go to row 17, columns 2–4.
                        Case "LossRemAftSetOff"
                            t = -1
                            If childNode.HasChildNodes Then
                                For r = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes(r) Is Nothing Then
                                        Select Case childNode.ChildNodes(r).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 2).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 3).text = Val(childNode.ChildNodes(r).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(17, 4).text = Val(childNode.ChildNodes(r).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                    ' Only a matched head reaches this block, and the -1 set by the total cases
                    ' keeps them out.
                    If t >= 1 And t <= 15 Then
                        If childNode.HasChildNodes Then
                            ' Values sit one level down, under the head's first child, and only
                            ' that first child is read; if it has no children the loop runs zero
                            ' times.
                            For k = 0 To childNode.ChildNodes(0).ChildNodes.Count - 1
                                childnode2 = childNode.ChildNodes(0).ChildNodes(k)
                                If Not childnode2 Is Nothing Then
                                    Select Case childnode2.Name.Replace(strVar, "")
                                        ' Columns run 1 = income under the head, 2–4 = the three
                                        ' loss set-offs, 5 = income after set-off.
                                        Case "IncOfCurYrUnderThatHead"
                                            ' For example, an "HP" element whose first child holds
                                            ' IncOfCurYrUnderThatHead "5000" writes 5000 into row
                                            ' 2, column 1.
                                            sprCurrYearSetoff_Sheet1.Cells(t, 1).text = Val(childnode2.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(t, 2).text = Val(childnode2.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(t, 3).text = Val(childnode2.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(t, 4).text = Val(childnode2.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(t, 5).text = Val(childnode2.InnerText)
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
    ''' Fills sprSetoffBfLosses_Sheet1 from a second schedule with the same traversal as
    ''' ImportScheduleCYLA, but this grid has no totals row at the top, so heads start at row 0.
    ''' Totals go to rows 15 and 16. Totals are written through Value and per-head figures through
    ''' text.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' t works as before, except that 0 is a valid row here, so only -1 means the child was
        ' already handled.
        Dim i, t As Integer
        On Error Resume Next
        i = 0
        Dim objNodes As XmlNode
        Dim childNode As XmlNode
        ' Same descendant lookup as in ImportScheduleCYLA; a missing root leaves the grid
        ' unchanged.
        objNodes = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If objNodes Is Nothing Then Exit Sub
        If objNodes.HasChildNodes Then
            For i = 0 To objNodes.ChildNodes.Count - 1
                childNode = objNodes.ChildNodes(i)
                If Not childNode Is Nothing Then
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "Salary"
                            ' Rows are one lower than in the current-year grid: "Salary" is row 0
                            ' and "IncOSDTAA" is row 14.
                            t = 0
                        Case "HP"
                            t = 1
                        Case "BusProfExclSpecProf"
                            t = 2
                        Case "SpeculativeInc"
                            t = 3
                        Case "SpecifiedInc"
                            t = 4
                        Case "STCG15Per"
                            t = 5
                        Case "STCG30Per"
                            t = 6
                        Case "STCGAppRate"
                            t = 7
                        Case "STCGDTAARate"
                            t = 8
                        Case "LTCG10Per"
                            t = 9
                        Case "LTCG20Per"
                            t = 10
                        Case "LTCGDTAARate"
                            t = 11
                        Case "OthSrcExclRaceHorse"
                            t = 12
                        Case "OthSrcRaceHorse"
                            t = 13
                        Case "IncOSDTAA"
                            t = 14
                        ' Its three children fill row 15, columns 2–4, lining up with the per-head
                        ' set-off columns.
                        Case "TotalBFLossSetOff"
                            t = -1
                            If childNode.HasChildNodes Then
                                For r = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes(r) Is Nothing Then
                                        Select Case childNode.ChildNodes(r).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 2).Value = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 3).Value = Val(childNode.ChildNodes(r).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 4).Value = Val(childNode.ChildNodes(r).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The first child's text goes to row 16, column 5. If the element has no
                        ' children, the read fails and is skipped, but t is still set to -1 on the
                        ' next line.
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(16, 5).Value = Val(childNode.ChildNodes(0).InnerText)
                            t = -1
                    End Select
                    ' The range 0–14 covers the head rows and leaves out both total rows.
                    If t >= 0 And t <= 14 Then
                        If childNode.HasChildNodes Then
                            ' As in the current-year import, only the head's first child is
                            ' searched for the five value elements.
                            For k = 0 To childNode.ChildNodes(0).ChildNodes.Count - 1
                                If Not childNode.ChildNodes(0).ChildNodes(k) Is Nothing Then
                                    Select Case childNode.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                        ' Columns run 1 = income carried from the current-year
                                        ' schedule, 2–4 = the three brought-forward set-offs, 5 =
                                        ' income after those set-offs.
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' For example, "STCG15Per" selects row 5, so an
                                            ' IncOfCurYrUndHeadFromCYLA value of "800" lands in
                                            ' row 5, column 1 as 800.
                                            sprSetoffBfLosses_Sheet1.Cells(t, 1).text = Val(childNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(t, 2).text = Val(childNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(t, 3).text = Val(childNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(t, 4).text = Val(childNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(t, 5).text = Val(childNode.ChildNodes(0).ChildNodes(k).InnerText)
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
