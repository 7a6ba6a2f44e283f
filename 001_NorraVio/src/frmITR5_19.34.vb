' Reads the current-year and brought-forward loss set-off schedules from the loaded XML return and
' copies their amounts into the form's set-off sheets and loss text boxes. Both import routines
' use three pieces of form state: XmlDoc, nsmgr and strVar. Each routine finds its schedule
' element and maps each recognised child element to a sheet row from 0 to 14. It then writes that
' row's amounts into columns 1 to 5. Total elements are handled separately and go to rows 15 and
' 16 or to the text boxes.
Imports System.Xml

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 and the txtHPLoss, txtBPLoss and txtOSLoss boxes from the
    ''' ScheduleCYLA element. Each income head maps to one row. Columns 2 to 4 hold set-offs of
    ''' house-property, business and other-source losses against that head.
    ''' </summary>
    Private Sub ImportScheduleCYLA()
        Dim j As Integer
        ' From here on, any runtime error in a statement is ignored and execution continues with
        ' the next statement. A malformed node therefore leaves the affected cells unchanged
        ' instead of stopping the import.
        On Error Resume Next
        Dim ChildNodeCount As Integer = 0

        ' The "//" path matches the first element with this name anywhere in the document. strVar
        ' is put in front of the name and must match the prefix that nsmgr resolves.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If ParentNode Is Nothing Then Exit Sub

        If ParentNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            For i As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    ' Name is the qualified name, so every occurrence of strVar is removed before
                    ' matching. For example, if both carry the prefix p:, then p:HP becomes HP and
                    ' selects row 0.
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "HP"
                            j = 0
                        Case "BusProfExclSpecProf"
                            j = 1
                        Case "ProfGainUs115B"
                            j = 2
                        Case "SpeculationIncome"
                            j = 3
                        Case "SpecifiedBusIncome"
                            j = 4
                        Case "STCG15Per"
                            j = 5
                        Case "STCG30Per"
                            j = 6
                        Case "STCGAppRate"
                            j = 7
                        Case "STCGDTAARate"
                            j = 8
                        Case "LTCG10Per"
                            j = 9
                        Case "LTCG20Per"
                            j = 10
                        Case "LTCGDTAARate"
                            j = 11
                        Case "OthSrcExclRaceHorseLottery"
                            j = 12
                        Case "ProfitFrmRaceHorse"
                            j = 13
                        Case "IncOSDTAA"
                            j = 14
                        ' Total and balance elements set j to -1 so the per-row block after the
                        ' Select is skipped. Their values go straight to fixed targets instead.
                        Case "TotalCurYr"
                            j = -1
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    If Not ChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case ChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val reads only the leading numeric part of the
                                                ' text, so "12500" gives 12500 and non-numeric text
                                                ' gives 0. The Double result is converted to text
                                                ' when it is assigned.
                                                Me.txtHPLoss.Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotBusLoss"
                                                Me.txtBPLoss.Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                Me.txtOSLoss.Text = Val(ChildNode.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next k
                            End If
                        ' Totals of losses set off go to row 15, one column per loss type. Columns
                        ' 2, 3 and 4 match the per-row set-off columns.
                        Case "TotalLossSetOff"
                            j = -1
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    If Not ChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case ChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(15, 2).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(15, 3).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(15, 4).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next k
                            End If
                        ' Balances left after set-off go to row 16 in the same columns 2 to 4.
                        Case "LossRemAftSetOff"
                            j = -1
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    If Not ChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case ChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 2).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 3).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(16, 4).Text = Val(ChildNode.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next k
                            End If
                    End Select
                    ' Only income-head rows 0 to 14 reach this block, so the total and balance
                    ' rows cannot be overwritten here.
                    If (j >= 0 And j <= 14) Then
                        If ChildNode.HasChildNodes Then
                            ' The amounts sit one level deeper, under the head element's first
                            ' child, so only ChildNodes(0) is scanned. Amounts in any other child
                            ' of the head are not read.
                            For k As Integer = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                Dim gChildNode As XmlNode = ChildNode.ChildNodes(0).ChildNodes(k)
                                If Not gChildNode Is Nothing Then
                                    Select Case gChildNode.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Column 1 holds the head's current-year income and
                                            ' column 5 holds the income left after the three
                                            ' set-offs. For example, a HP element fills cells
                                            ' (0,1) through (0,5).
                                            sprCurrYearSetoff_Sheet1.Cells(j, 1).Text = Val(gChildNode.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(j, 2).Text = Val(gChildNode.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(j, 3).Text = Val(gChildNode.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(j, 4).Text = Val(gChildNode.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(j, 5).Text = Val(gChildNode.InnerText)
                                    End Select
                                End If
                            Next k
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

    ''' <summary>
    ''' Fills sprSetoffBfLosses_Sheet1 from the ScheduleBFLA element. It uses the same head-to-row
    ''' numbering as the current-year import, so the two sheets line up row by row. Cells are set
    ''' through Value here, not Text.
    ''' </summary>
    Private Sub ImportScheduleBFLA()
        Dim j As Integer
        On Error Resume Next
        Dim ChildNodeCount As Integer = 0

        ' The lookup works the same way as in the current-year import. The routine exits without
        ' changing any cell when the schedule element is absent.
        Dim ParentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If ParentNode Is Nothing Then Exit Sub

        If ParentNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            For i As Integer = 0 To ParentNode.ChildNodes.Count - 1
                ChildNode = ParentNode.ChildNodes(i)
                If Not ChildNode Is Nothing Then
                    Select Case ChildNode.Name.Replace(strVar, "")
                        Case "HP"
                            j = 0
                        Case "BusProfExclSpecProf"
                            j = 1
                        Case "ProfGainUs115B"
                            j = 2
                        Case "SpeculationIncome"
                            j = 3
                        Case "SpecifiedBusIncome"
                            j = 4
                        Case "STCG15Per"
                            j = 5
                        Case "STCG30Per"
                            j = 6
                        Case "STCGAppRate"
                            j = 7
                        Case "STCGDTAARate"
                            j = 8
                        Case "LTCG10Per"
                            j = 9
                        Case "LTCG20Per"
                            j = 10
                        Case "LTCGDTAARate"
                            j = 11
                        ' The element name here differs from the current-year schedule's
                        ' OthSrcExclRaceHorseLottery, but it still maps to row 12.
                        Case "OthSrcExclRaceHorse"
                            j = 12
                        Case "ProfitFrmRaceHorse"
                            j = 13
                        Case "IncOSDTAA"
                            j = 14
                        ' The three brought-forward set-off totals go to row 15, columns 2 to 4.
                        ' This mirrors where the current-year totals are placed.
                        Case "TotalBFLossSetOff"
                            j = -1
                            If ChildNode.HasChildNodes Then
                                For k As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    If Not ChildNode.ChildNodes(k) Is Nothing Then
                                        Select Case ChildNode.ChildNodes(k).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                ' Val turns text with no leading number into 0, so a
                                                ' missing or non-numeric total shows as 0 rather
                                                ' than staying blank.
                                                sprSetoffBfLosses_Sheet1.Cells(15, 2).Value = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 3).Value = Val(ChildNode.ChildNodes(k).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(15, 4).Value = Val(ChildNode.ChildNodes(k).InnerText)
                                        End Select
                                    End If
                                Next k
                            End If
                        ' This element carries a single amount in its first child. It fills row
                        ' 16, column 5, below the per-head column of income after set-off.
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            sprSetoffBfLosses_Sheet1.Cells(16, 5).Value = Val(ChildNode.ChildNodes(0).InnerText)
                            ' j is set to -1 after the write so the per-row block does not run for
                            ' this element.
                            j = -1
                    End Select
                    ' Only rows 0 to 14 are written below. This keeps the totals in rows 15 and 16
                    ' from being overwritten by per-head data.
                    If (j >= 0 And j <= 14) Then
                        If ChildNode.HasChildNodes Then
                            ' As in the current-year import, only the head element's first child
                            ' is scanned for amounts.
                            For k As Integer = 0 To ChildNode.ChildNodes(0).ChildNodes.Count - 1
                                If Not ChildNode.ChildNodes(0).ChildNodes(k) Is Nothing Then
                                    Select Case ChildNode.ChildNodes(0).ChildNodes(k).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Column 1 takes the income left after current-year
                                            ' set-off, which is what feeds this schedule. Columns
                                            ' 2 to 4 take the brought-forward loss, unabsorbed
                                            ' depreciation and 35 clause 4 allowance set off.
                                            ' Column 5 takes the income that remains.
                                            sprSetoffBfLosses_Sheet1.Cells(j, 1).Value = Val(ChildNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(j, 2).Value = Val(ChildNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(j, 3).Value = Val(ChildNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(j, 4).Value = Val(ChildNode.ChildNodes(0).ChildNodes(k).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(j, 5).Value = Val(ChildNode.ChildNodes(0).ChildNodes(k).InnerText)
                                    End Select
                                End If
                            Next k
                        End If
                    End If
                End If
            Next i
        End If
    End Sub

End Class
