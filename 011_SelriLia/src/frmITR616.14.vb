' Imports schedule sections of a tax-return XML document into three spreadsheet grids on the form:
' brought-forward and carried-forward losses, current-year set-off, and set-off of brought-forward
' losses. Each routine finds one schedule element with an XPath search built from the element-name
' prefix strVar and the caller's namespace manager. It then walks that element's direct children,
' turning each child's prefix-stripped name into a grid row. Finally it copies the values of a
' nested detail element into fixed columns of that row. The routines share no state and write to
' separate grids, so they can run in any order.
Imports System.Xml

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "IMPORT"
    'For Importing Schedule CFL
    Private Sub ImportScheduleCFL(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Fills sprBfCfLosses_Sheet1 from ScheduleCFL, one grid row per year or total element.
        ' With On Error Resume Next, any runtime error moves on to the next statement instead of
        ' stopping the import. This covers, for example, ChildNodes(0) being absent on a childless
        ' element, so a malformed element leaves its cells partly filled or untouched.
        On Error Resume Next
        Dim pos As Integer
        Dim ChildNode1 As XmlNode
        Dim ChildNode2 As XmlNode
        Dim xmlnodelist1 As XmlNode
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match. With strVar "ITR:", the expression becomes "//ITR:ScheduleCFL", which needs
        ' the ITR prefix registered in nsmgr.
        xmlnodelist1 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        If xmlnodelist1 Is Nothing Then
            Exit Sub
        End If
        If xmlnodelist1.HasChildNodes Then
            For i As Integer = 0 To xmlnodelist1.ChildNodes.Count - 1
                ChildNode1 = xmlnodelist1.ChildNodes.Item(i)
                If ChildNode1 IsNot Nothing Then
                    ' Replace removes every occurrence of strVar, not just the leading one, so
                    ' "ITR:HP" becomes "HP". Rows run from oldest to newest: row 0 is the eighth
                    ' preceding year and row 7 the previous year. Rows 8 to 11 hold the
                    ' earlier-years total, the adjusted total, the current-year loss and the
                    ' overall summary.
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            pos = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            pos = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            pos = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            pos = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            pos = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            pos = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            pos = 6
                        Case "LossCFFromPrevYrToAY"
                            pos = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            pos = 8
                        Case "AdjTotBFLossInBFLA"
                            pos = 9
                        Case "CurrentAYloss"
                            pos = 10
                        Case "TotalLossCFSummary"
                            pos = 11
                        ' An unrecognised name leaves pos unchanged, so its details go to the row
                        ' of the previous recognised element, or to row 0 if none came before.
                        Case Else
                    End Select
                    ' Only the first child of each year element is examined. Its children are read
                    ' only when that child is named LossSummaryDetail or CarryFwdLossDetail.
                    Select Case ChildNode1.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If ChildNode1.ChildNodes(0).HasChildNodes Then
                                For j As Integer = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                    ChildNode2 = ChildNode1.ChildNodes(0).ChildNodes(j)
                                    If ChildNode2 Is Nothing Then
                                        Continue For
                                    End If
                                    Select Case ChildNode2.Name.Replace(strVar, "")
                                        Case "DateOfFiling"
                                            ' IsDate and CDate parse using the current culture.
                                            ' The result is then written as day/month/year, so
                                            ' "2019-07-31" becomes "31/07/2019". Text that cannot
                                            ' be parsed clears the cell rather than keeping an
                                            ' older value.
                                            If IsDate(ChildNode2.InnerText) = True Then
                                                sprBfCfLosses_Sheet1.Cells(pos, 1).Text = Format(CDate(ChildNode2.InnerText), "dd/MM/yyyy")
                                            Else
                                                sprBfCfLosses_Sheet1.Cells(pos, 1).Text = ""
                                            End If
                                        Case "HPLossCF"
                                            ' Val reads only the leading numeric part of the text.
                                            ' For example, "1500" gives 1500, "12,345" gives 12
                                            ' because the comma stops parsing, and empty text
                                            ' gives 0. Columns 2 to 8 take the carried-forward
                                            ' loss amounts for each income head.
                                            sprBfCfLosses_Sheet1.Cells(pos, 2).Value = Val(ChildNode2.InnerText)
                                        Case "BusLossOthThanSpecLossCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 3).Value = Val(ChildNode2.InnerText)
                                        Case "LossFrmSpecBusCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 4).Value = Val(ChildNode2.InnerText)
                                        Case "LossFrmSpecifiedBusCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 5).Value = Val(ChildNode2.InnerText)
                                        Case "STCGLossCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 6).Value = Val(ChildNode2.InnerText)
                                        Case "LTCGLossCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 7).Value = Val(ChildNode2.InnerText)
                                        Case "OthSrcLossRaceHorseCF"
                                            sprBfCfLosses_Sheet1.Cells(pos, 8).Value = Val(ChildNode2.InnerText)

                                        Case Else
                                    End Select
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

    'For Importing Schedule CYLA
    Private Sub ImportScheduleCYLA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Fills sprCurrYearSetoff_Sheet1 from ScheduleCYLA. Income heads go to rows 1 to 11. Row 0
        ' holds the current-year loss totals, row 12 the total set-off and row 13 the balance
        ' after set-off. Errors are skipped statement by statement, as in the CFL import.
        On Error Resume Next
        Dim ChildNode1 As XmlNode
        Dim pos As Integer = 0
        Dim ChildNode2 As XmlNode
        Dim xmlnodelist1 As XmlNode
        ' K is shared by every inner loop in this method. Each loop resets it at its start, so no
        ' value carries over between them.
        Dim K As Integer = 0
        xmlnodelist1 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        If xmlnodelist1 Is Nothing Then
            Exit Sub
        End If
        If xmlnodelist1.HasChildNodes Then
            For i As Integer = 0 To xmlnodelist1.ChildNodes.Count - 1
                ChildNode1 = xmlnodelist1.ChildNodes.Item(i)
                If ChildNode1 IsNot Nothing Then
                    ' Row numbers start at 1 because row 0 is reserved for the TotalCurYr figures
                    ' written below.
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "HP"
                            pos = 1
                        Case "BusProfExclSpecProf"
                            pos = 2
                        Case "SpeculationIncome"
                            pos = 3
                        Case "SpecifiedBusIncome"
                            pos = 4
                        Case "STCG15Per"
                            pos = 5
                        Case "STCG30Per"
                            pos = 6
                        Case "STCGAppRate"
                            pos = 7
                        Case "LTCG10Per"
                            pos = 8
                        Case "LTCG20Per"
                            pos = 9
                        Case "OthSrcExclRaceHorseLottery"
                            pos = 10
                        Case "ProfitFrmRaceHorse"
                            pos = 11
                        ' TotalCurYr writes its three loss totals straight into row 0, columns 2
                        ' to 4, matched by the child element names.
                        Case "TotalCurYr"
                            If ChildNode1.HasChildNodes Then
                                For K = 0 To ChildNode1.ChildNodes.Count - 1
                                    If ChildNode1.ChildNodes.Item(K) IsNot Nothing Then
                                        Select Case ChildNode1.ChildNodes.Item(K).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 2).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "TotBusLoss"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 3).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                sprCurrYearSetoff_Sheet1.Cells(0, 4).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Setting pos to -1 makes the per-head detail copy below skip this
                        ' element. Its own totals are written to row 12 instead.
                        Case "TotalLossSetOff"
                            pos = -1
                            If ChildNode1.HasChildNodes Then
                                For K = 0 To ChildNode1.ChildNodes.Count - 1
                                    If ChildNode1.ChildNodes.Item(K) IsNot Nothing Then
                                        Select Case ChildNode1.ChildNodes.Item(K).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 2).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "TotBusLossSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 3).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 4).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Balances remaining after set-off go to row 13 in the same three columns,
                        ' and pos is again -1 so the detail copy is skipped.
                        Case "LossRemAftSetOff"
                            pos = -1
                            If ChildNode1.HasChildNodes Then
                                For K = 0 To ChildNode1.ChildNodes.Count - 1
                                    If ChildNode1.ChildNodes.Item(K) IsNot Nothing Then
                                        Select Case ChildNode1.ChildNodes.Item(K).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 2).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 3).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(13, 4).Value = Val(ChildNode1.ChildNodes.Item(K).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Any other element gets pos -1, so nothing is written for it.
                        Case Else
                            pos = -1
                    End Select
                    ' Only rows 0 to 11 receive head details. The -1 set by the total and unknown
                    ' cases fails this test.
                    If pos >= 0 And pos <= 11 Then
                        If ChildNode1.HasChildNodes Then
                            ' Details come from the children of the head element's first child
                            ' only. Any later children of the head element are ignored.
                            For K = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                ChildNode2 = ChildNode1.ChildNodes(0).ChildNodes(K)
                                If ChildNode2 IsNot Nothing Then
                                    Select Case ChildNode2.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' Column 1 is the head's income, columns 2 to 4 the
                                            ' house-property, business and other-source losses set
                                            ' off against it, and column 5 the income left after
                                            ' set-off.
                                            sprCurrYearSetoff_Sheet1.Cells(pos, 1).Value = Val(ChildNode2.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(pos, 2).Value = Val(ChildNode2.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(pos, 3).Value = Val(ChildNode2.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(pos, 4).Value = Val(ChildNode2.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(pos, 5).Value = Val(ChildNode2.InnerText)
                                        Case Else
                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
    End Sub

    'For Importing Schedule BFLA
    Private Sub ImportScheduleBFLA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Fills sprSetoffBfLosses_Sheet1 from ScheduleBFLA. Eleven income heads map to rows 0 to
        ' 10, the set-off totals to row 11, and the income after both set-offs to row 12, column
        ' 5. Runtime errors are skipped statement by statement, as in the other imports.
        On Error Resume Next
        Dim pos As Integer = 0
        Dim ChildNode1 As XmlNode
        Dim ChildNode2 As XmlNode
        Dim xmlnodelist1 As XmlNode
        xmlnodelist1 = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If xmlnodelist1 Is Nothing Then
            Exit Sub
        End If
        If xmlnodelist1.HasChildNodes Then
            For i As Integer = 0 To xmlnodelist1.ChildNodes.Count - 1
                ChildNode1 = xmlnodelist1.ChildNodes.Item(i)
                If ChildNode1 IsNot Nothing Then
                    ' These rows are one lower than the CYLA rows for the same heads, because this
                    ' grid has no totals row at the top. For example, HP is row 1 in the CYLA grid
                    ' but row 0 here.
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "HP"
                            pos = 0
                        Case "BusProfExclSpecProf"
                            pos = 1
                        Case "SpeculationIncome"
                            pos = 2
                        Case "SpecifiedBusIncome"
                            pos = 3
                        Case "STCG15Per"
                            pos = 4
                        Case "STCG30Per"
                            pos = 5
                        Case "STCGAppRate"
                            pos = 6
                        Case "LTCG10Per"
                            pos = 7
                        Case "LTCG20Per"
                            pos = 8
                        Case "OthSrcExclRaceHorse"
                            pos = 9
                        Case "ProfitFrmRaceHorse"
                            pos = 10

                        ' Totals of brought-forward loss, unabsorbed depreciation and the other
                        ' allowance set off are written to row 11, columns 2 to 4.
                        Case "TotalBFLossSetOff"
                            If ChildNode1.HasChildNodes Then
                                For j As Integer = 0 To ChildNode1.ChildNodes.Count - 1
                                    If ChildNode1.ChildNodes.Item(j) IsNot Nothing Then
                                        Select Case ChildNode1.ChildNodes.Item(j).Name.Replace(strVar, "")
                                            Case "TotBFLossSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(ChildNode1.ChildNodes.Item(j).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(ChildNode1.ChildNodes.Item(j).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 4).Value = Val(ChildNode1.ChildNodes.Item(j).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' The value is taken from the element's first child's InnerText and
                            ' placed alone in row 12, column 5. pos is then set to -1 so the
                            ' detail copy does not run for this element.
                            sprSetoffBfLosses_Sheet1.Cells(12, 5).Value = Val(ChildNode1.ChildNodes(0).InnerText)
                            pos = -1
                        Case Else
                            pos = -1
                    End Select
                    ' Only rows 0 to 10 receive head details, one row short of the CYLA range,
                    ' since row 11 here holds totals.
                    If pos >= 0 And pos <= 10 Then
                        If ChildNode1.HasChildNodes Then
                            ' The layout matches the CYLA grid. Column 1 is income after
                            ' current-year set-off, columns 2 to 4 are the brought-forward amounts
                            ' set off, and column 5 is the income remaining, each value converted
                            ' with Val.
                            For j As Integer = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                If ChildNode1.ChildNodes(0).ChildNodes(j) IsNot Nothing Then
                                    Select Case ChildNode1.ChildNodes(0).ChildNodes(j).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            sprSetoffBfLosses_Sheet1.Cells(pos, 1).Value = Val(ChildNode1.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(pos, 2).Value = Val(ChildNode1.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(pos, 3).Value = Val(ChildNode1.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(pos, 4).Value = Val(ChildNode1.ChildNodes(0).ChildNodes(j).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(pos, 5).Value = Val(ChildNode1.ChildNodes(0).ChildNodes(j).InnerText)
                                    End Select
                                End If
                            Next
                        End If
                    End If
                End If
            Next
        End If
    End Sub
#End Region
End Class
