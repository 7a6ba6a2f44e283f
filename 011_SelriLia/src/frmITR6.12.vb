' Imports three schedules from an XML return document into three spreadsheet grids on frmITR6.
' Each method finds its schedule element by prefixed name through the namespace manager and walks
' that element's direct children. It maps each child's unprefixed name to a fixed grid row, then
' copies the child's numeric leaf values into fixed columns by leaf name. The methods share no
' state besides the form, and each writes only its own sheet. Text is converted with Val and
' IsDate/CDate, so malformed values become zeros or blanks rather than exceptions.
Option Strict Off
Option Explicit On

Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprBfCfLosses_Sheet1. Each direct child of the schedule element selects a row from 0
    ''' to 11. The leaves under that child's first child are then written to columns 1–8 by name,
    ''' and column 0 is never written here.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With On Error Resume Next, a failing statement is skipped and the import carries on with
        ' the next one. Examples are reading a child of a node that has none, or writing a cell
        ' outside the sheet. Malformed input therefore leaves rows partly filled instead of
        ' raising an exception to the caller.
        On Error Resume Next

        Dim NodeGet As XmlNode
        Dim XMLRowIndex As Integer
        ' The "//" axis returns the first element with this name anywhere in the document, and
        ' only that match is imported. strVar is prepended as the prefix, which nsmgr must be able
        ' to resolve.
        NodeGet = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        ' If the schedule is absent, the sheet is not cleared, so any values already in the cells
        ' stay as they were.
        If NodeGet Is Nothing Then Exit Sub

        If NodeGet.HasChildNodes = True Then
            Dim node As XmlNode
            For intLoopIndex As Integer = 0 To (NodeGet.ChildNodes.Count - 1)
                node = NodeGet.ChildNodes.Item(intLoopIndex)

                If Not node Is Nothing Then
                    ' Replace strips every occurrence of strVar from the element name, so the
                    ' cases compare bare names. For example, with strVar "x:", the element
                    ' x:CurrentAYloss maps to row 10. Rows run from the
                    ' LossCFFromPrev8thYearFromAY element at row 0 to TotalLossCFSummary at row
                    ' 11.
                    Select Case node.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            XMLRowIndex = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            XMLRowIndex = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            XMLRowIndex = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            XMLRowIndex = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            XMLRowIndex = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            XMLRowIndex = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            XMLRowIndex = 6
                        Case "LossCFFromPrevYrToAY"
                            XMLRowIndex = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            XMLRowIndex = 8
                        Case "AdjTotBFLossInBFLA"
                            XMLRowIndex = 9
                        Case "CurrentAYloss"
                            XMLRowIndex = 10
                        Case "TotalLossCFSummary"
                            XMLRowIndex = 11
                    End Select

                    ' Only the first child of each row element is examined, and only when it is a
                    ' LossSummaryDetail or CarryFwdLossDetail wrapper. Any other siblings are
                    ' ignored.
                    Select Case node.ChildNodes.Item(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"

                            If node.ChildNodes.Item(0).HasChildNodes = True Then
                                Dim nodeLoss As XmlNode
                                For intLossLoopIndex As Integer = 0 To (node.ChildNodes.Item(0).ChildNodes.Count - 1)
                                    nodeLoss = node.ChildNodes.Item(0).ChildNodes.Item(intLossLoopIndex)

                                    If Not nodeLoss Is Nothing Then
                                        Select Case nodeLoss.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' IsDate guards CDate, which would throw on text it
                                                ' cannot parse. Unparsable text clears the cell
                                                ' instead, so an earlier value is not left behind.
                                                ' Parsed dates are written as day/month/four-digit
                                                ' year, and "/" in a custom format string becomes
                                                ' the current culture's date separator.
                                                If IsDate(nodeLoss.InnerText) Then
                                                    sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 1).Text = CDate(nodeLoss.InnerText).ToString("dd/MM/yyyy")
                                                Else
                                                    sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 1).Text = ""
                                                End If
                                            Case "HPLossCF"
                                                ' Val reads only the leading numeric part of the
                                                ' text and returns 0 when there is none. For
                                                ' example, "1500" gives 1500, "12abc" gives 12 and
                                                ' "" gives 0, so an empty amount shows as zero.
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 2).Value = Val(nodeLoss.InnerText)
                                            Case "BusLossOthThanSpecLossCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 3).Value = Val(nodeLoss.InnerText)
                                            Case "LossFrmSpecBusCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 4).Value = Val(nodeLoss.InnerText)
                                            Case "LossFrmSpecifiedBusCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 5).Value = Val(nodeLoss.InnerText)
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 6).Value = Val(nodeLoss.InnerText)
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 7).Value = Val(nodeLoss.InnerText)
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(XMLRowIndex, 8).Value = Val(nodeLoss.InnerText)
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
    ''' Fills sprCurrYearSetoff_Sheet1. Row 0 comes from TotalCurYr, rows 1–11 hold one head element
    ''' each, row 12 comes from TotalLossSetOff and row 13 from LossRemAftSetOff. Columns are chosen
    ''' by leaf name.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        On Error Resume Next

        Dim NodeGet As XmlNode
        ' Despite its name, XMLColIndex is passed as the row argument of Cells. The value -1 marks
        ' an element that is handled inline or not recognised, and the range check further down
        ' skips it.
        Dim XMLColIndex As Integer

        Dim intRowNo As Integer = 0

        NodeGet = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If NodeGet Is Nothing Then Exit Sub

        If NodeGet.HasChildNodes = True Then
            Dim node As XmlNode
            For intLoopIndex As Integer = 0 To (NodeGet.ChildNodes.Count - 1)
                node = NodeGet.ChildNodes.Item(intLoopIndex)

                If Not node Is Nothing Then

                    Select Case node.Name.Replace(strVar, "")
                        Case "HP"
                            XMLColIndex = 1
                        Case "BusProfExclSpecProf"
                            XMLColIndex = 2
                        Case "SpeculationIncome"
                            XMLColIndex = 3
                        Case "SpecifiedBusIncome"
                            XMLColIndex = 4
                        Case "STCG15Per"
                            XMLColIndex = 5
                        Case "STCG30Per"
                            XMLColIndex = 6
                        Case "STCGAppRate"
                            XMLColIndex = 7
                        Case "LTCG10Per"
                            XMLColIndex = 8
                        Case "LTCG20Per"
                            XMLColIndex = 9
                        Case "OthSrcExclRaceHorseLottery"
                            XMLColIndex = 10
                        Case "ProfitFrmRaceHorse"
                            XMLColIndex = 11
                        Case "TotalCurYr"
                            ' The total's values are leaves directly under the element, not under
                            ' a wrapper. They are therefore written here to fixed row 0, columns
                            ' 2–4, instead of by the generic block below.
                            If node.HasChildNodes Then
                                For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Count - 1)
                                    If Not node.ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                        Select Case node.ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                        Case "TotalLossSetOff"
                            ' Setting -1 before writing fixed row 12 keeps the generic block below
                            ' from also treating this element as a head row.
                            XMLColIndex = -1
                            If node.HasChildNodes Then
                                For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Count - 1)
                                    If Not node.ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                        Select Case node.ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 2).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 3).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LossRemAftSetOff"
                            ' As with the set-off totals, -1 stops the generic block from running
                            ' for this element. Its three leaves go to fixed row 13, columns 2–4.
                            XMLColIndex = -1
                            If node.HasChildNodes Then
                                For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Count - 1)
                                    If Not node.ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                        Select Case node.ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 2).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 3).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 4).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case Else
                            ' Unrecognised element names get -1, so nothing is written for them.
                            XMLColIndex = -1
                    End Select

                    ' Only head elements with an index from 0 to 11 reach the block below. Each
                    ' one's first child is treated as a wrapper whose leaves map to columns 1–5 of
                    ' the chosen row; for example, an HP element fills row 1.
                    If XMLColIndex >= 0 And XMLColIndex <= 11 Then

                        If node.HasChildNodes Then
                            ' HasChildNodes is tested on the head element, but the loop bound is
                            ' the child count of its first child, the wrapper. An empty wrapper
                            ' therefore runs the loop zero times.
                            For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Item(0).ChildNodes.Count - 1)
                                With node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex)
                                    If Not node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                        Select Case node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")

                                            ' Leaf names map to fixed columns 1–5, and leaves with
                                            ' any other name are ignored. Column 0 of the head
                                            ' rows is never written by this method.
                                            Case "IncOfCurYrUnderThatHead"
                                                sprCurrYearSetoff_Sheet1.Cells(XMLColIndex, 1).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "HPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(XMLColIndex, 2).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "BusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(XMLColIndex, 3).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "OthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(XMLColIndex, 4).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)

                                            Case "IncOfCurYrAfterSetOff"
                                                sprCurrYearSetoff_Sheet1.Cells(XMLColIndex, 5).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)

                                        End Select
                                    End If
                                End With
                            Next

                        End If
                    End If
                End If
            Next


        End If

    End Sub

    ''' <summary>
    ''' Fills sprSetoffBfLosses_Sheet1 in the same way as the current-year method, but head rows
    ''' start at 0: HP is row 0 and ProfitFrmRaceHorse is row 10. TotalBFLossSetOff fills row 11,
    ''' columns 2–4, and IncomeOfCurrYrAftCYLABFLA fills only cell (12, 5).
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim NodeGet As XmlNode
        Dim XMLColIndex As Integer
        Dim intRowNo As Integer = 0

        NodeGet = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If NodeGet Is Nothing Then Exit Sub

        If NodeGet.HasChildNodes = True Then
            Dim node As XmlNode
            For intLoopIndex As Integer = 0 To (NodeGet.ChildNodes.Count - 1)
                node = NodeGet.ChildNodes.Item(intLoopIndex)

                If Not node Is Nothing Then
                    Select Case node.Name.Replace(strVar, "")
                        Case "HP"
                            XMLColIndex = 0
                        Case "BusProfExclSpecProf"
                            XMLColIndex = 1
                        Case "SpeculationIncome"
                            XMLColIndex = 2
                        Case "SpecifiedBusIncome"
                            XMLColIndex = 3
                        Case "STCG15Per"
                            XMLColIndex = 4
                        Case "STCG30Per"
                            XMLColIndex = 5
                        Case "STCGAppRate"
                            XMLColIndex = 6
                        Case "LTCG10Per"
                            XMLColIndex = 7
                        Case "LTCG20Per"
                            XMLColIndex = 8
                        ' The name matched here is OthSrcExclRaceHorse, not the
                        ' OthSrcExclRaceHorseLottery matched in the current-year schedule. Each
                        ' method matches its own schedule's element names exactly.
                        Case "OthSrcExclRaceHorse"
                            XMLColIndex = 9
                        Case "ProfitFrmRaceHorse"
                            XMLColIndex = 10
                        Case "TotalBFLossSetOff"

                            ' Like the current-year totals, these leaves sit directly under the
                            ' element and go to fixed row 11 rather than through the generic
                            ' block.
                            If node.HasChildNodes Then
                                For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Count - 1)
                                    If Not node.ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                        Select Case node.ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 4).Value = Val(node.ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        End Select


                                    End If
                                Next
                            End If

                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' The value is read from the element's first child, which for a simple
                            ' element is its text node. If the element is empty, Item(0) is
                            ' Nothing and the error is skipped, so the cell keeps its old value.
                            ' The assignment of -1 on the next line still runs.
                            sprSetoffBfLosses_Sheet1.Cells(12, 5).Value = Val(node.ChildNodes.Item(0).InnerText)

                            XMLColIndex = -1
                    End Select

                    ' The upper bound of 10 matches the eleven head rows of this schedule; the
                    ' totals rows 11 and 12 are written only by the cases above.
                    If XMLColIndex >= 0 And XMLColIndex <= 10 Then

                        If node.HasChildNodes Then
                            ' As in the current-year method, the leaves are taken from the head
                            ' element's first child. The loop runs zero times when that wrapper is
                            ' empty.
                            For intCurrLoopIndex As Integer = 0 To (node.ChildNodes.Item(0).ChildNodes.Count - 1)
                                If Not node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex) Is Nothing Then
                                    Select Case node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).Name.Replace(strVar, "")

                                        ' Leaf names map to fixed columns 1–5 of the head's row,
                                        ' and leaves with other names are ignored. For example, a
                                        ' BFUnabsorbedDeprSetoff leaf under the SpeculationIncome
                                        ' element lands in cell (2, 3).
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            sprSetoffBfLosses_Sheet1.Cells(XMLColIndex, 1).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(XMLColIndex, 2).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(XMLColIndex, 3).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(XMLColIndex, 4).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)

                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(XMLColIndex, 5).Value = Val(node.ChildNodes.Item(0).ChildNodes.Item(intCurrLoopIndex).InnerText)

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
