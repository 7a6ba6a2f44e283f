' Copies values from a parsed income-tax XML document into two spreadsheet grids on the form. One
' method fills the current-year set-off grid and the other fills the brought-forward set-off grid.
' Each method finds its schedule element anywhere in the document with an XPath built from a
' namespace prefix and a root name, resolved through the supplied namespace manager, and then
' walks that element's direct children. A child's name, with the prefix removed, selects either a
' head row, whose nested values are spread across columns by name, or a totals row, which is
' filled straight from the child's own children. Each method writes only to its own sheet, so the
' two can run in either order. A malformed part leaves cells unchanged rather than stopping the
' import.
Imports System.Xml

Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1. Rows 1 to 12 hold the twelve income heads. Row 0 holds the
    ''' current-year loss totals, row 13 the total set-off and row 14 the loss remaining. Column 1
    ''' is income under the head, columns 2 to 4 are the three kinds of loss set off, and column 5
    ''' is income after set-off.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every failing statement is skipped and the next one runs. If the failure happens inside
        ' an If test, execution carries on into that If's body.
        On Error Resume Next
        Dim intCnt As Integer = 0
        Dim intRowIndex As Integer
        ' The leading "//" searches the whole document and keeps only the first match. If the
        ' prefix cannot be resolved through nsmgr, the select fails, CurrentNode stays Nothing and
        ' the next line leaves the method.
        Dim CurrentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If CurrentNode Is Nothing Then Exit Sub
        If CurrentNode.HasChildNodes Then
            Dim oNodelist As XmlNodeList = CurrentNode.ChildNodes
            ' Only direct children of the schedule element are visited here. Deeper values are
            ' reached inside each case.
            For intCtr As Integer = 0 To oNodelist.Count - 1
                Dim oNode As XmlNode = oNodelist(intCtr)
                If Not oNode Is Nothing Then
                    ' Replace removes every occurrence of strVar from the element's qualified
                    ' name, so a prefixed Salary element compares equal to "Salary".
                    Select Case oNode.Name.Replace(strVar, "")
                        Case "Salary"
                            ' Head rows start at 1 because row 0 of this grid is used by the
                            ' TotalCurYr totals.
                            intRowIndex = 1
                        Case "HP"
                            intRowIndex = 2
                        Case "BusProfExclSpecProf"
                            intRowIndex = 3
                        Case "SpeculativeInc"
                            intRowIndex = 4
                        Case "SpecifiedInc"
                            intRowIndex = 5
                        Case "STCG15Per"
                            intRowIndex = 6
                        Case "STCG30Per"
                            intRowIndex = 7
                        Case "STCGAppRate"
                            intRowIndex = 8
                        Case "LTCG10Per"
                            intRowIndex = 9
                        Case "LTCG20Per"
                            intRowIndex = 10
                        Case "OthSrcExclRaceHorse"
                            intRowIndex = 11
                        Case "OthSrcRaceHorse"
                            intRowIndex = 12
                        ' Total elements set intRowIndex to -1 so the generic head block below
                        ' skips them. Their values are direct children and are read here without a
                        ' wrapper level.
                        Case "TotalCurYr"
                            intRowIndex = -1
                            If oNode.HasChildNodes Then
                                For intCnt = 0 To oNode.ChildNodes.Count - 1
                                    If Not oNode.ChildNodes(intCnt) Is Nothing Then
                                        Select Case oNode.ChildNodes(intCnt).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val reads the leading numeric part of the text and
                                                ' returns 0 for empty or non-numeric text. The
                                                ' resulting Double is turned back into text for the
                                                ' cell.
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Set-off totals go to row 13, below the twelve head rows, in the same
                        ' three loss columns.
                        Case "TotalLossSetOff"
                            intRowIndex = -1
                            If oNode.HasChildNodes Then
                                For intCnt = 0 To oNode.ChildNodes.Count - 1
                                    If Not oNode.ChildNodes(intCnt) Is Nothing Then
                                        Select Case oNode.ChildNodes(intCnt).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 2).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 3).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 4).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Loss balances remaining after set-off go to row 14, the last row this
                        ' method writes.
                        Case "LossRemAftSetOff"
                            intRowIndex = -1
                            If oNode.HasChildNodes Then
                                For intCnt = 0 To oNode.ChildNodes.Count - 1
                                    If Not oNode.ChildNodes(intCnt) Is Nothing Then
                                        Select Case oNode.ChildNodes(intCnt).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 2).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 3).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(14, 4).Text = Val(oNode.ChildNodes(intCnt).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                    ' Only the twelve head rows reach this block. The totals cases have already
                    ' written their cells and set -1.
                    If intRowIndex >= 1 And intRowIndex <= 12 Then
                        If oNode.HasChildNodes Then
                            ' Head values sit one level deeper, under the head element's first
                            ' child. For example, Salary, then its first child, then
                            ' IncOfCurYrUnderThatHead lands in cell (1,1). Later siblings of that
                            ' first child are not read.
                            For intCnt = 0 To oNode.ChildNodes(0).ChildNodes.Count - 1
                                Dim oNodeChild As XmlNode = oNode.ChildNodes(0).ChildNodes(intCnt)
                                If Not oNodeChild Is Nothing Then
                                    Select Case oNodeChild.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Each value is placed by its element name, not by its
                                            ' position, so the order of the value elements inside
                                            ' the wrapper does not matter.
                                            sprCurrYearSetoff_Sheet1.Cells(intRowIndex, 1).Text = Val(oNodeChild.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(intRowIndex, 2).Text = Val(oNodeChild.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(intRowIndex, 3).Text = Val(oNodeChild.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(intRowIndex, 4).Text = Val(oNodeChild.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(intRowIndex, 5).Text = Val(oNodeChild.InnerText)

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
    ''' Fills sprSetoffBfLosses_Sheet1 in the same way as the current-year import. Here the heads
    ''' occupy rows 0 to 11, one row higher than in the other grid. Totals go to row 12, and income
    ''' after both set-offs goes to row 13, column 5. Columns 2 to 4 hold the brought-forward loss,
    ''' unabsorbed depreciation and allowance set-offs.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim intCnt As Integer = 0
        Dim intRowIndex As Integer
        ' This uses the same document-wide, first-match lookup as the current-year import. When
        ' the select fails or finds nothing, the method returns without writing anything.
        Dim CurrentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If CurrentNode Is Nothing Then Exit Sub
        If CurrentNode.HasChildNodes Then
            Dim oNodelist As XmlNodeList = CurrentNode.ChildNodes
            For intCtr As Integer = 0 To oNodelist.Count - 1
                Dim oNode As XmlNode = oNodelist(intCtr)
                If Not oNode Is Nothing Then
                    ' The prefix is stripped as before, so element names are matched without
                    ' strVar.
                    Select Case oNode.Name.Replace(strVar, "")
                        Case "Salary"
                            ' Salary maps to row 0 here because this grid has no totals row above
                            ' the heads.
                            intRowIndex = 0
                        Case "HP"
                            intRowIndex = 1
                        Case "BusProfExclSpecProf"
                            intRowIndex = 2
                        Case "SpeculativeInc"
                            intRowIndex = 3
                        Case "SpecifiedInc"
                            intRowIndex = 4
                        Case "STCG15Per"
                            intRowIndex = 5
                        Case "STCG30Per"
                            intRowIndex = 6
                        Case "STCGAppRate"
                            intRowIndex = 7
                        Case "LTCG10Per"
                            intRowIndex = 8
                        Case "LTCG20Per"
                            intRowIndex = 9
                        Case "OthSrcExclRaceHorse"
                            intRowIndex = 10
                        Case "OthSrcRaceHorse"
                            intRowIndex = 11
                        ' Totals are read from direct children of this element and written to row
                        ' 12 under the matching loss column.
                        Case "TotalBFLossSetOff"
                            intRowIndex = -1
                            If oNode.HasChildNodes Then
                                For intCnt = 0 To oNode.ChildNodes.Count - 1
                                    If Not oNode.ChildNodes(intCnt) Is Nothing Then
                                        Select Case oNode.ChildNodes(intCnt).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                ' Total cells are set through Value as a Double,
                                                ' while head cells below are set through Text.
                                                sprSetoffBfLosses_Sheet1.Cells(12, 2).Value = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(12, 3).Value = Val(oNode.ChildNodes(intCnt).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(12, 4).Value = Val(oNode.ChildNodes(intCnt).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' This value is taken from the element's first child as a whole, whatever
                        ' that child is named. If the element has no children, the reference fails
                        ' and the error is skipped, so the cell keeps its old content and the row
                        ' is still set to -1.
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(13, 5).Value = Val(oNode.ChildNodes(0).InnerText)
                            intRowIndex = -1
                    End Select
                    ' The range 0 to 11 admits Salary's row 0, unlike the 1 to 12 check in the
                    ' current-year import.
                    If intRowIndex >= 0 And intRowIndex <= 11 Then
                        If oNode.HasChildNodes Then
                            ' As in the current-year import, the values are the children of the
                            ' head element's first child. For example, Salary, then its first
                            ' child, then IncOfCurYrUndHeadFromCYLA fills cell (0,1).
                            For intCnt = 0 To oNode.ChildNodes(0).ChildNodes.Count - 1
                                If Not oNode.ChildNodes(0).ChildNodes(intCnt) Is Nothing Then
                                    Select Case oNode.ChildNodes(0).ChildNodes(intCnt).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Val turns the element text into a number, giving 0
                                            ' when the text does not start with a number, and the
                                            ' result is shown as cell text.
                                            sprSetoffBfLosses_Sheet1.Cells(intRowIndex, 1).Text = Val(oNode.ChildNodes(0).ChildNodes(intCnt).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(intRowIndex, 2).Text = Val(oNode.ChildNodes(0).ChildNodes(intCnt).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(intRowIndex, 3).Text = Val(oNode.ChildNodes(0).ChildNodes(intCnt).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(intRowIndex, 4).Text = Val(oNode.ChildNodes(0).ChildNodes(intCnt).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(intRowIndex, 5).Text = Val(oNode.ChildNodes(0).ChildNodes(intCnt).InnerText)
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
