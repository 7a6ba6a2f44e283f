' Copies two loss set-off schedules from a parsed return XML document into two spreadsheet grids
' on the form. Each routine finds its schedule element by name anywhere in the document, walks
' that element's direct children in document order, and maps each child name it recognises to a
' fixed grid row. Rows for each income head are filled from the grandchildren under that child's
' first child. Total elements are written straight to fixed cells. Child names are compared only
' after strVar is stripped, so the caller must pass the same strVar used in the XPath, and nsmgr
' must resolve any namespace prefix it contains.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprSetoffBfLosses. Head rows 0 to 9 take columns 1 to 3, cell (10,2) takes the total
    ''' set-off, and cell (11,3) takes the income remaining after both set-offs.
    ''' </summary>
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ChildNode As XmlNode, k As Integer, J As Integer
        Dim LoopCounter As Integer = 0
        ' The "//" axis searches the whole document and keeps only the first match. If no match is
        ' found the method returns and the grid is left as it was.
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If N Is Nothing Then
            Exit Sub
        End If
        If N.HasChildNodes Then
            For k = 0 To N.ChildNodes.Count - 1
                ChildNode = N.ChildNodes(k)
                If ChildNode Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar from the qualified name. For example,
                ' with strVar "p:", the name "p:HP" becomes "HP" and selects row 1.
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "Salary"
                        LoopCounter = 0
                    Case "HP"
                        LoopCounter = 1
                    Case "BusProfExclSpecProf"
                        LoopCounter = 2
                    Case "STCG15Per"
                        LoopCounter = 3
                    Case "STCG30Per"
                        LoopCounter = 4
                    Case "STCGAppRate"
                        LoopCounter = 5
                    Case "LTCG10Per"
                        LoopCounter = 6
                    Case "LTCG20Per"
                        LoopCounter = 7
                    Case "OthSrcExclRaceHorse"
                        LoopCounter = 8
                    Case "OthSrcRaceHorse"
                        LoopCounter = 9
                    Case "TotalCurYr"
                    Case "TotalBFLossSetOff"
                        ' Val reads the leading number of the first child's text, so "2500" gives
                        ' 2500 and an empty string gives 0. Setting LoopCounter to -1 makes the
                        ' head-row block below skip this element.
                        sprSetoffBfLosses_Sheet1.Cells(10, 2).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        LoopCounter = -1
                    Case "IncomeOfCurrYrAftCYLABFLA"
                        sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(ChildNode.ChildNodes(0).InnerText)
                        LoopCounter = -1
                End Select
                ' Only elements mapped to a head row (0 to 9) go on to fill cells by column.
                If LoopCounter >= 0 And LoopCounter <= 9 Then
                    If ChildNode.HasChildNodes Then
                        ' Each head element holds one wrapper element, and the amounts are that
                        ' wrapper's children. The amounts may appear in any order because each one
                        ' is matched by name.
                        For J = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                            If ChildNode.ChildNodes(0).ChildNodes(J) IsNot Nothing Then
                                Select Case ChildNode.ChildNodes(0).ChildNodes(J).Name.Replace(strVar, "")
                                    Case "IncOfCurYrUndHeadFromCYLA"
                                        ' The three amount names fill columns 1, 2 and 3 of the
                                        ' current row. For example, under HP,
                                        ' BFlossPrevYrUndSameHeadSetoff "800" sets Cells(1,2).Text
                                        ' to "800".
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 1).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                    Case "BFlossPrevYrUndSameHeadSetoff"
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 2).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                    Case "IncOfCurYrAfterSetOffBFLosses"
                                        sprSetoffBfLosses_Sheet1.Cells(LoopCounter, 3).Text = Val(ChildNode.ChildNodes(0).ChildNodes(J).InnerText)
                                End Select
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills sprCurrYearSetoff. Head rows here start at 1 rather than 0, because row 0 holds the
    ''' current-year loss totals, row 11 the losses set off, and row 12 the losses left after
    ''' set-off.
    ''' </summary>
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ChildNode As XmlNode, k As Integer, GNode As XmlNode, J As Integer
        ' LoopCounter starts at 0, which is outside the head-row range 1 to 10. Any children
        ' before the first recognised head therefore fill nothing.
        Dim LoopCounter As Integer = 0, l As Integer
        Dim N As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If N Is Nothing Then
            Exit Sub
        End If
        If N.HasChildNodes Then
            For k = 0 To N.ChildNodes.Count - 1
                ChildNode = N.ChildNodes(k)
                If ChildNode Is Nothing Then Continue For
                Select Case ChildNode.Name.Replace(strVar, "")
                    Case "Salary"
                        LoopCounter = 1
                    Case "HP"
                        LoopCounter = 2
                    Case "BusProfExclSpecProf"
                        LoopCounter = 3
                    Case "STCG15Per"
                        LoopCounter = 4
                    Case "STCG30Per"
                        LoopCounter = 5
                    Case "STCGAppRate"
                        LoopCounter = 6
                    Case "LTCG10Per"
                        LoopCounter = 7
                    Case "LTCG20Per"
                        LoopCounter = 8
                    Case "OthSrcExclRaceHorse"
                        LoopCounter = 9
                    Case "OthSrcRaceHorse"
                        LoopCounter = 10
                    Case "TotalCurYr"
                        ' Total elements hold their amounts as direct children, with no wrapper
                        ' element, so they are read here. LoopCounter is then set to -1 to keep
                        ' the head-row block from reading them a second time.
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "TotHPlossCurYr"
                                            ' Columns 2, 3 and 4 hold the house property, business
                                            ' and other-source (excluding race horses) losses.
                                            ' That column layout is shared by rows 0, 11 and 12.
                                            sprCurrYearSetoff_Sheet1.Cells(0, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotBusLoss"
                                            sprCurrYearSetoff_Sheet1.Cells(0, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotOthSrcLossNoRaceHorse"
                                            sprCurrYearSetoff_Sheet1.Cells(0, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    Case "TotalLossSetOff"
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "TotHPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotBusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "TotOthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(11, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    Case "LossRemAftSetOff"
                        LoopCounter = -1
                        If ChildNode.HasChildNodes Then
                            For l = 0 To ChildNode.ChildNodes.Count - 1
                                If ChildNode.ChildNodes(l) IsNot Nothing Then
                                    Select Case ChildNode.ChildNodes(l).Name.Replace(strVar, "")
                                        Case "BalHPlossCurYrAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 2).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "BalBusLossAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 3).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                        Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(12, 4).Text = Val(ChildNode.ChildNodes(l).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                End Select
                ' Head rows 1 to 10 take up to five amounts each, matched by name into columns 1
                ' to 5.
                If LoopCounter >= 1 And LoopCounter <= 10 Then
                    If ChildNode.HasChildNodes Then
                        For J = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                            GNode = ChildNode.ChildNodes(0).ChildNodes(J)
                            If GNode IsNot Nothing Then
                                Select Case GNode.Name.Replace(strVar, "")
                                    Case "IncOfCurYrUnderThatHead"
                                        ' Comparing the text with 0 converts it to a number. So
                                        ' "0" and "0.00" both leave the cell blank, and
                                        ' non-numeric text raises a cast error. Any other value is
                                        ' stored exactly as written, so "1500.50" stays "1500.50".
                                        ' This differs from the Val conversion used for the
                                        ' totals.
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 1).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "HPlossCurYrSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 2).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "BusLossSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 3).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "OthSrcLossNoRaceHorseSetoff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 4).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                    Case "IncOfCurYrAfterSetOff"
                                        sprCurrYearSetoff_Sheet1.Cells(LoopCounter, 5).Text = IIf(GNode.InnerText = 0, "", GNode.InnerText)
                                End Select
                            End If
                        Next
                    End If
                End If
            Next
        End If
    End Sub
End Class
