' Reads two income-tax loss set-off schedules from the XML document already loaded into XmlDoc and
' copies their figures into two spreadsheet grids and three text boxes on the form.
' ImportScheduleCYLA fills sprCurrYearSetoff_Sheet1 and ImportScheduleBFLA fills
' sprSetoffBfLosses_Sheet1. Each one finds its schedule element, maps each child element's name to
' a grid row, and then maps the names of that child's own elements to columns. Both methods rely
' on the form-level XmlDoc, nsmgr and strVar, which must be set before either is called. strVar is
' stripped from every element name before matching, so names are compared without it. Neither
' method reads anything the other one writes.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Rows 0 to 10 of the current-year grid hold one income head each, row 11 holds the totals set
    ''' off and row 12 the balances left over. Columns 1 to 5 hold the head's income, the three loss
    ''' kinds set off, and the income after set-off. Every figure passes through Val, so "2500"
    ''' becomes 2500 and empty or non-numeric text becomes 0 before it is written as cell text.
    ''' </summary>
    Private Sub ImportScheduleCYLA()
        ' A runtime error in any statement, such as reading ChildNodes of a node that is not
        ' there, moves on to the next statement instead of ending the import. This lets a partly
        ' formed schedule still fill whatever cells can be read.
        On Error Resume Next
        Dim intCount As Integer = 0
        Dim ValOf1stCol As Integer
        Dim XNode As XmlNode
        ' The "//" search covers the whole document, so the first ScheduleCYLA element at any
        ' depth is used. When there is none, the grid and text boxes keep their current contents.
        XNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If XNode Is Nothing Then
            Exit Sub
        End If
        If XNode.HasChildNodes = True Then
            Dim node As XmlNode
            For i As Integer = 0 To XNode.ChildNodes.Count - 1
                node = XNode.ChildNodes.Item(i)
                If Not node Is Nothing Then
                    ' The child's name, without strVar, picks the grid row. The three total
                    ' elements set -1 instead, so the per-head copy further down is skipped for
                    ' them.
                    Select Case node.Name.Replace(strVar, "")
                        Case "HP"
                            ValOf1stCol = 0
                        Case "BusProfExclSpecProf"
                            ValOf1stCol = 1
                        Case "SpeculationIncome"
                            ValOf1stCol = 2
                        Case "SpecifiedBusIncome"
                            ValOf1stCol = 3
                        Case "STCG15Per"
                            ValOf1stCol = 4
                        Case "STCG30Per"
                            ValOf1stCol = 5
                        Case "STCGAppRate"
                            ValOf1stCol = 6
                        Case "LTCG10Per"
                            ValOf1stCol = 7
                        Case "LTCG20Per"
                            ValOf1stCol = 8
                        Case "OthSrcExclRaceHorseLottery"
                            ValOf1stCol = 9
                        Case "ProfitFrmRaceHorse"
                            ValOf1stCol = 10
                        Case "TotalCurYr"
                            ' Current-year loss totals go to the three text boxes rather than to a
                            ' grid cell, one box for each loss kind.
                            ValOf1stCol = -1
                            If node.HasChildNodes = True Then
                                For valOf106 As Integer = 0 To node.ChildNodes.Count - 1
                                    If Not node.ChildNodes.Item(valOf106) Is Nothing Then
                                        Select Case node.ChildNodes.Item(valOf106).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                Me.txtHPLoss.Text = Val(node.ChildNodes.Item(valOf106).InnerText)
                                            Case "TotBusLoss"
                                                Me.txtBPLoss.Text = Val(node.ChildNodes.Item(valOf106).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                Me.txtOSLoss.Text = Val(node.ChildNodes.Item(valOf106).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Row 11 receives the total set off for each loss kind, in columns 2 to 4,
                        ' matching the per-head set-off columns.
                        Case "TotalLossSetOff"
                            ValOf1stCol = -1
                            If node.HasChildNodes = True Then
                                For valOf107 As Integer = 0 To node.ChildNodes.Count - 1
                                    If Not node.ChildNodes.Item(valOf107) Is Nothing Then
                                        Select Case node.ChildNodes.Item(valOf107).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(11, 2).Text = Val(node.ChildNodes.Item(valOf107).InnerText)
                                            Case "TotBusLossSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(11, 3).Text = Val(node.ChildNodes.Item(valOf107).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(11, 4).Text = Val(node.ChildNodes.Item(valOf107).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Row 12 receives the balance of each loss kind left after set-off, again
                        ' in columns 2 to 4.
                        Case "LossRemAftSetOff"
                            ValOf1stCol = -1
                            If node.HasChildNodes = True Then
                                For valOf108 As Integer = 0 To node.ChildNodes.Count - 1
                                    If Not node.ChildNodes.Item(valOf108) Is Nothing Then
                                        Select Case node.ChildNodes.Item(valOf108).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(12, 2).Text = Val(node.ChildNodes.Item(valOf108).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(12, 3).Text = Val(node.ChildNodes.Item(valOf108).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(12, 4).Text = Val(node.ChildNodes.Item(valOf108).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select

                    ' Only a head element, row 0 to 10, reaches this copy. Its values sit one
                    ' level down, inside its first child element, and any later children of the
                    ' head are not read.
                    If ValOf1stCol >= 0 And ValOf1stCol <= 10 Then
                        If node.HasChildNodes = True Then
                            ' The loop bound is the number of children of the head's first child.
                            ' A head whose first child has no children of its own therefore writes
                            ' nothing.
                            For ValOf2ndCol As Integer = 0 To node.ChildNodes.Item(0).ChildNodes.Count - 1

                                Dim os As XmlNode = node.ChildNodes.Item(0).ChildNodes.Item(ValOf2ndCol)
                                If os Is Nothing Then
                                Else
                                    ' Each field name picks a column in the head's row. For
                                    ' example, HPlossCurYrSetoff under SpeculationIncome writes
                                    ' row 2, column 2. Names not listed here are ignored.
                                    Select Case os.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(ValOf1stCol, 1).Text = Val(os.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(ValOf1stCol, 2).Text = Val(os.InnerText)
                                        Case "BusLossSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(ValOf1stCol, 3).Text = Val(os.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(ValOf1stCol, 4).Text = Val(os.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            Me.sprCurrYearSetoff_Sheet1.Cells(ValOf1stCol, 5).Text = Val(os.InnerText)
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
    ''' Follows the same pattern as ImportScheduleCYLA for brought-forward losses, writing to
    ''' sprSetoffBfLosses_Sheet1. Heads go in rows 0 to 10, the set-off totals in row 11, and one
    ''' closing figure in row 12, column 5. Cells receive the number from Val through Value rather
    ''' than through Text.
    ''' </summary>
    Private Sub ImportScheduleBFLA()

        ' As in ImportScheduleCYLA, a runtime error skips to the next statement instead of
        ' stopping the import.
        On Error Resume Next
        Dim intCount As Integer = 0
        Dim ValOf1stCol As Integer


        Dim XNode As XmlNode
        ' Only the first ScheduleBFLA element found anywhere in the document is read. Without one,
        ' the grid is left as it is.
        XNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If XNode Is Nothing Then
            Exit Sub
        End If
        If XNode.HasChildNodes = True Then
            Dim ROOT As XmlNode
            For i As Integer = 0 To XNode.ChildNodes.Count - 1
                ROOT = XNode.ChildNodes.Item(i)
                If Not ROOT Is Nothing Then


                    Select Case ROOT.Name.Replace(strVar, "")
                        Case "HP"
                            ValOf1stCol = 0
                        Case "BusProfExclSpecProf"
                            ValOf1stCol = 1
                        Case "SpeculationIncome"
                            ValOf1stCol = 2
                        Case "SpecifiedBusIncome"
                            ValOf1stCol = 3
                        Case "STCG15Per"
                            ValOf1stCol = 4
                        Case "STCG30Per"
                            ValOf1stCol = 5
                        Case "STCGAppRate"
                            ValOf1stCol = 6
                        Case "LTCG10Per"
                            ValOf1stCol = 7
                        Case "LTCG20Per"
                            ValOf1stCol = 8
                        ' Row 9 is matched here by OthSrcExclRaceHorse, which is a different
                        ' element name from the one ImportScheduleCYLA uses for its row 9.
                        Case "OthSrcExclRaceHorse"
                            ValOf1stCol = 9
                        Case "ProfitFrmRaceHorse"
                            ValOf1stCol = 10
                        ' The three set-off totals fill row 11, columns 2 to 4, in the same column
                        ' order as the per-head set-off fields.
                        Case "TotalBFLossSetOff"
                            ValOf1stCol = -1
                            If ROOT.HasChildNodes = True Then
                                For valOf109 As Integer = 0 To ROOT.ChildNodes.Count - 1
                                    If Not ROOT.ChildNodes.Item(valOf109) Is Nothing Then
                                        Select Case ROOT.ChildNodes.Item(valOf109).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                Me.sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(ROOT.ChildNodes.Item(valOf109).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                Me.sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(ROOT.ChildNodes.Item(valOf109).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                Me.sprSetoffBfLosses_Sheet1.Cells(11, 4).Value = Val(ROOT.ChildNodes.Item(valOf109).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Only the first child's text is read, and it is placed in row 12, column
                        ' 5. Setting -1 afterwards keeps the per-head copy below from also running
                        ' for this element.
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            Me.sprSetoffBfLosses_Sheet1.Cells(12, 5).Value = Val(ROOT.ChildNodes.Item(0).InnerText)
                            ValOf1stCol = -1
                    End Select


                    ' As in ImportScheduleCYLA, the head's figures are read from its first child,
                    ' and each recognised field name picks one of columns 1 to 5 in that head's
                    ' row. For example, BFUnabsorbedDeprSetoff under LTCG20Per lands in row 8,
                    ' column 3.
                    If ValOf1stCol >= 0 And ValOf1stCol <= 10 Then
                        If ROOT.HasChildNodes = True Then
                            For ValOf2ndCol As Integer = 0 To ROOT.ChildNodes.Item(0).ChildNodes.Count - 1
                                If Not ROOT.ChildNodes.Item(0).ChildNodes.Item(ValOf2ndCol) Is Nothing Then
                                    Select Case ROOT.ChildNodes.Item(0).ChildNodes.Item(ValOf2ndCol).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(ValOf1stCol, 1).Value = Val(ROOT.ChildNodes.Item(0).ChildNodes(ValOf2ndCol).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(ValOf1stCol, 2).Value = Val(ROOT.ChildNodes.Item(0).ChildNodes(ValOf2ndCol).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(ValOf1stCol, 3).Value = Val(ROOT.ChildNodes.Item(0).ChildNodes(ValOf2ndCol).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(ValOf1stCol, 4).Value = Val(ROOT.ChildNodes.Item(0).ChildNodes(ValOf2ndCol).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            Me.sprSetoffBfLosses_Sheet1.Cells(ValOf1stCol, 5).Value = Val(ROOT.ChildNodes.Item(0).ChildNodes(ValOf2ndCol).InnerText)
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
