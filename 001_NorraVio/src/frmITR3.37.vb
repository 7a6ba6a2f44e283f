' Fills the form's loss grids from an XML return document. Each routine finds one root element by
' an XPath made from a namespace prefix and a root name. It walks that element's direct children
' and turns each child's local name into a grid row, then copies values from nested elements into
' that row's columns. ImportScheduleBFLA passes numbers through Val into sprSetoffBfLosses_Sheet1,
' plus one total into sprCurrYearSetoff_Sheet1. ImportScheduleCFL copies raw text and reformatted
' dates into sprBfCfLosses_Sheet1. Both routines suppress runtime errors, so input that fails a
' step leaves those cells as they were and the import carries on.
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is both put in front of RootNodeName in the XPath and stripped from every element
    ''' name before matching. For example, prefix "p:" with root "X" searches "//p:X" anywhere in
    ''' the document and matches children by names such as "HP". nsmgr must resolve that prefix.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With errors suppressed, a failing statement is skipped. For example, reading
        ' ChildNodes(0) of an element with no children only drops that one write, and the loops go
        ' on to the next node.
        On Error Resume Next
        Dim ColIndx As Integer
        ' The Select below sets ColIndx to the grid row for each income head. The value -1 marks
        ' total elements that are written directly and must bypass the per-row copy further down.
        ColIndx = 0
        Dim XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode Is Nothing Then Exit Sub
        If XmlNode.HasChildNodes = True Then
            For ChildCnt = 0 To XmlNode.ChildNodes.Count - 1
                Dim ChildNode = XmlNode.ChildNodes(ChildCnt)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar from the qualified name, leaving
                    ' the local name. The twelve heads map in order to rows 0 through 11.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "Salary"
                            ColIndx = 0
                        Case "HP"
                            ColIndx = 1
                        Case "BusProfExclSpecProf"
                            ColIndx = 2
                        Case "SpeculativeInc"
                            ColIndx = 3
                        Case "SpecifiedInc"
                            ColIndx = 4
                        Case "STCG15Per"
                            ColIndx = 5
                        Case "STCG30Per"
                            ColIndx = 6
                        Case "STCGAppRate"
                            ColIndx = 7
                        Case "LTCG10Per"
                            ColIndx = 8
                        Case "LTCG20Per"
                            ColIndx = 9
                        Case "OthSrcExclRaceHorse"
                            ColIndx = 10
                        Case "OthSrcRaceHorse"
                            ColIndx = 11
                        Case "TotalBFLossSetOff"
                            ' The totals element has no per-head row. Its children go straight to
                            ' fixed cells in row 12, so -1 keeps the row loop from also running on
                            ' it.
                            ColIndx = -1
                            If ChildNode.HasChildNodes = True Then
                                For LossSetOff = 0 To ChildNode.ChildNodes.Count - 1
                                    If ChildNode.ChildNodes(LossSetOff) IsNot Nothing Then
                                        Select Case ChildNode.ChildNodes(LossSetOff).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                ' Row 12 is the totals row, with brought-forward
                                                ' loss set-off in column 2 and unabsorbed
                                                ' depreciation in column 3.
                                                sprSetoffBfLosses_Sheet1.Cells(12, 2).Value = Val(ChildNode.ChildNodes(LossSetOff).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(12, 3).Value = Val(ChildNode.ChildNodes(LossSetOff).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                ' This total is written to the current-year set-off
                                                ' grid, not the brought-forward grid the other
                                                ' totals use.
                                                sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(ChildNode.ChildNodes(LossSetOff).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' Only the first child's text is read. It lands in row 13, column 5,
                            ' and setting -1 afterwards skips the row copy.
                            sprSetoffBfLosses_Sheet1.Cells(13, 5).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            ColIndx = -1
                    End Select

                    ' Only rows 0 through 11 take part in the detailed copy. The -1 total cases
                    ' fall outside this range.
                    If ColIndx >= 0 And ColIndx <= 11 Then
                        If ChildNode.HasChildNodes = True Then
                            ' Only the first child of a head element is examined, and its children
                            ' fill columns 1 through 5 by name. For example, head "HP" gives row
                            ' 1, and a grandchild BFUnabsorbedDeprSetoff with text "500" sets
                            ' Cells(1, 3).Text to 500.
                            For SchChildCnt = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                If ChildNode.ChildNodes(0).ChildNodes(SchChildCnt) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Val reads the leading number of the text and yields
                                            ' 0 for text that doesn't start with one. So "12abc"
                                            ' gives 12, and an empty element gives 0 rather than
                                            ' an error.
                                            sprSetoffBfLosses_Sheet1.Cells(ColIndx, 1).Text = Val(ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(ColIndx, 2).Text = Val(ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(ColIndx, 3).Text = Val(ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(ColIndx, 4).Text = Val(ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(ColIndx, 5).Text = Val(ChildNode.ChildNodes(0).ChildNodes(SchChildCnt).InnerText)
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
    ''' Uses the same prefix and XPath rules as ImportScheduleBFLA. Here rows 0 to 7 are eight
    ''' earlier years from oldest to latest, 8 is their total, 9 the adjustment, 10 the current year
    ''' and 11 the overall total.
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        ' RowIndx starts at 0 and changes only when a child's name matches one of the row cases.
        Dim RowIndx As Integer
        Dim XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If XmlNode Is Nothing Then Exit Sub
        If XmlNode.HasChildNodes = True Then
            For ChildCnt = 0 To XmlNode.ChildNodes.Count - 1
                Dim ChildNode = XmlNode.ChildNodes(ChildCnt)
                If ChildNode IsNot Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            RowIndx = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            RowIndx = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            RowIndx = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            RowIndx = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            RowIndx = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            RowIndx = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            RowIndx = 6
                        Case "LossCFFromPrevYrToAY"
                            RowIndx = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            RowIndx = 8
                        Case "AdjTotBFLossInBFLA"
                            RowIndx = 9
                        Case "CurrentAYloss"
                            RowIndx = 10
                        Case "TotalLossCFSummary"
                            RowIndx = 11
                    End Select
                    ' The detail values must sit inside the first child, wrapped in either
                    ' LossSummaryDetail or CarryFwdLossDetail. Any other wrapper name is ignored,
                    ' and that row stays unfilled.
                    Select Case ChildNode.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If ChildNode.ChildNodes(0).HasChildNodes = True Then
                                For SrcChildCnt = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                    If ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt) IsNot Nothing Then
                                        Select Case ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' CDate parses the XML text and Format rewrites it
                                                ' as day/month/year, so "2019-07-31" becomes
                                                ' "31/07/2019". Text that CDate cannot parse raises
                                                ' an error, which is suppressed, and the date cell
                                                ' is left unchanged.
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 1).Text = Format(CDate(ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText), "dd/MM/yyyy")
                                            Case "HPLossCF"
                                                ' Loss amounts here are copied as raw text with no
                                                ' Val conversion, unlike ImportScheduleBFLA.
                                                ' Non-numeric content therefore appears in the grid
                                                ' as it stands.
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 2).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "BusLossOthThanSpecLossCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 3).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "LossFrmSpecBusCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 4).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "LossFrmSpecifiedBusCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 5).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 6).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 7).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(RowIndx, 8).Text = ChildNode.ChildNodes(0).ChildNodes(SrcChildCnt).InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
