' Copies schedule data from an already loaded XML return document into the form's grids and text
' boxes. Both methods read the shared XmlDoc, nsmgr and strVar, so these must be set before either
' is called. Each method finds a schedule element, walks its children level by level and picks a
' grid row, column or text box from each element's name once the strVar text is removed.
' ImportITR4ScheduleUD_10A_10AA handles three schedules in turn and finishes by running the ICDS
' grid's change handler. Both methods use On Error Resume Next, so a bad value or a missing child
' skips the failing statement rather than stopping the import.
Imports System.Xml
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the carried-forward losses grid. Each child of ScheduleCFL picks a row, and the
    ''' children of that child's first child are spread over columns 1 to 8.
    ''' </summary>
    Private Sub ImportScheduleCFL()
        ' Grid row for the current child. A child whose name matches no case keeps the row of the
        ' last match, or row 0 if nothing has matched yet.
        Dim bfcfrow As Integer
        ' Any runtime error, such as CDate on an unparsable date or ChildNodes(0) on an element
        ' with no children, skips that statement and carries on with the next one.
        On Error Resume Next

        Dim objNodeList As XmlNode
        ' The "//" search returns the first element with the prefixed name anywhere in the
        ' document, resolving the prefix through nsmgr. If there is none, the grid is left
        ' untouched.
        objNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        If objNodeList Is Nothing Then Exit Sub
        If objNodeList.HasChildNodes Then
            Dim childNodeslvl1 As XmlNode 'Level 1
            For cnt = 0 To objNodeList.ChildNodes.Count - 1
                childNodeslvl1 = objNodeList.ChildNodes(cnt)
                If Not childNodeslvl1 Is Nothing Then
                    ' Removing strVar turns the qualified name into the bare name used by the
                    ' cases. Replace drops every occurrence of strVar, not just the leading one.
                    Select Case childNodeslvl1.Name.Replace(strVar, "")
                        ' Rows go from oldest to newest: the 8th previous year is row 0, the
                        ' previous year is row 7, the current year is row 8, and rows 9 to 12 are
                        ' the totals and summary lines.
                        Case "LossCFFromPrev8thYearFromAY"
                            bfcfrow = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            bfcfrow = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            bfcfrow = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            bfcfrow = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            bfcfrow = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            bfcfrow = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            bfcfrow = 6
                        Case "LossCFFromPrevYrToAY"
                            bfcfrow = 7
                        Case "LossCFCurrentAssmntYear"
                            bfcfrow = 8
                        Case "TotalOfBFLossesEarlierYrs"
                            bfcfrow = 9
                        Case "AdjTotBFLossInBFLA"
                            bfcfrow = 10
                        Case "CurrentAYloss"
                            bfcfrow = 11
                        Case "TotalLossCFSummary"
                            bfcfrow = 12
                    End Select
                    ' Only the first child is read. Both detail element names are filled the same
                    ' way, so a year row and a summary row share one column layout.
                    Select Case childNodeslvl1.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If childNodeslvl1.ChildNodes(0).HasChildNodes Then
                                Dim childNodeslvl2 As XmlNode 'Level 2
                                For cnt1 = 0 To childNodeslvl1.ChildNodes(0).ChildNodes.Count - 1
                                    childNodeslvl2 = childNodeslvl1.ChildNodes(0).ChildNodes(cnt1)
                                    If Not childNodeslvl2 Is Nothing Then
                                        Select Case childNodeslvl2.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' The date is parsed by CDate and shown as
                                                ' day/month/year, so for example "2019-07-31"
                                                ' becomes "31/07/2019".
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 1).Text = Format(CDate(childNodeslvl2.InnerText), "dd/MM/yyyy")
                                            Case "HPLossCF"
                                                ' Val reads the leading numeric part of the text, so
                                                ' "1500" gives 1500, "12abc" gives 12 and text with
                                                ' no digits gives 0. The number is then stored as
                                                ' the cell's text.
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 2).Text = Val(childNodeslvl2.InnerText)
                                            Case "BusLossOthThanSpecLossCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 3).Text = Val(childNodeslvl2.InnerText)
                                            Case "LossFrmSpecBusCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 4).Text = Val(childNodeslvl2.InnerText)
                                            Case "LossFrmSpecifiedBusCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 5).Text = Val(childNodeslvl2.InnerText)
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 6).Text = Val(childNodeslvl2.InnerText)
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 7).Text = Val(childNodeslvl2.InnerText)
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(bfcfrow, 8).Text = Val(childNodeslvl2.InnerText)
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
    ''' Reads three schedules in a fixed order: ITRScheduleUD into the unabsorbed grid and txtUD1 to
    ''' txtUD6, Schedule10AA into its grid and txtTotal10AA, then ScheduleICDS. If the first or
    ''' second schedule is missing, the empty If branch skips it. If ScheduleICDS is missing, the
    ''' method returns before the total is recalculated.
    ''' </summary>
    Private Sub ImportITR4ScheduleUD_10A_10AA()
        On Error Resume Next

        ' Next grid row for ScheduleUD entries. It starts at 1 because row 0 holds the
        ' current-year values.
        Dim cnt As Integer = 1
        Dim objNodeList As XmlNode
        objNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        If objNodeList Is Nothing Then
        Else
            Dim childNodeslvl1 As XmlNode 'Level 1
            If objNodeList.HasChildNodes Then
                For cnt3 = 0 To objNodeList.ChildNodes.Count - 1
                    childNodeslvl1 = objNodeList.ChildNodes(cnt3)
                    If Not childNodeslvl1 Is Nothing Then
                        Select Case childNodeslvl1.Name.Replace(strVar, "")
                            Case "CurrAssYr"
                                ' Current-year figures go to row 0, columns 0, 3 and 6, as raw
                                ' InnerText with no Val conversion. This lines them up with the
                                ' per-year columns for the same values.
                                sprSchUD_Sheet1.Cells(0, 0).Text = childNodeslvl1.InnerText
                            Case "CurBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 3).Text = childNodeslvl1.InnerText
                            Case "CurAllowBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 6).Text = childNodeslvl1.InnerText
                            Case "ScheduleUD"
                                If childNodeslvl1.HasChildNodes Then
                                    ' Adds a row when cnt reaches the last row, so a spare row
                                    ' always stays below the one being filled. For example, with
                                    ' RowCount 3 and cnt 2, RowCount becomes 4.
                                    If cnt >= (sprSchUD_Sheet1.RowCount - 1) Then sprSchUD_Sheet1.RowCount += 1
                                    Dim childNodeslvl2 As XmlNode 'Level 2
                                    For cnt4 = 0 To childNodeslvl1.ChildNodes.Count - 1
                                        childNodeslvl2 = childNodeslvl1.ChildNodes(cnt4)
                                        If Not childNodeslvl2 Is Nothing Then
                                            Select Case childNodeslvl2.Name.Replace(strVar, "")
                                                Case "AssYr"
                                                    sprSchUD_Sheet1.Cells(cnt, 0).Text = childNodeslvl2.InnerText
                                                Case "AmtBFUD"
                                                    sprSchUD_Sheet1.Cells(cnt, 1).Text = childNodeslvl2.InnerText
                                                Case "AmtDeprSOCY"
                                                    sprSchUD_Sheet1.Cells(cnt, 2).Text = childNodeslvl2.InnerText
                                                Case "BalCFNY"
                                                    sprSchUD_Sheet1.Cells(cnt, 3).Text = childNodeslvl2.InnerText
                                                Case "AmtBFUAllow"
                                                    sprSchUD_Sheet1.Cells(cnt, 4).Text = childNodeslvl2.InnerText
                                                Case "AmtAllowSOCY"
                                                    sprSchUD_Sheet1.Cells(cnt, 5).Text = childNodeslvl2.InnerText
                                                Case "AllowBalCFNY"
                                                    sprSchUD_Sheet1.Cells(cnt, 6).Text = childNodeslvl2.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' The row moves on only after a ScheduleUD element that has
                                    ' children, so empty entries take up no row.
                                    cnt += 1
                                End If
                            Case "TotBFUDepritAmt"
                                ' Totals go to text boxes through Val, unlike the grid cells
                                ' above, which take the text as it is.
                                txtUD1.Text = Val(childNodeslvl1.InnerText)
                            Case "TotCurYrdepritSetoffInc"
                                txtUD2.Text = Val(childNodeslvl1.InnerText)
                            Case "TotDepritBalCFNY"
                                txtUD3.Text = Val(childNodeslvl1.InnerText)
                            Case "TotBFUAllowAmt"
                                txtUD4.Text = Val(childNodeslvl1.InnerText)
                            Case "TotCurYrAllowSetoffInc"
                                txtUD5.Text = Val(childNodeslvl1.InnerText)
                            Case "TotalBalCFNY"
                                txtUD6.Text = Val(childNodeslvl1.InnerText)
                        End Select
                    End If
                Next
            End If
        End If

        cnt = 1
        ' Walks four levels: DeductSEZ, then DedUs10Detail, then Undertaking and TotalDedUs10Sub,
        ' then DedFromUndertakingWithAy entries.
        objNodeList = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If objNodeList Is Nothing Then
        Else
            Dim childNodeslvl1 As XmlNode 'Level 1
            If objNodeList.HasChildNodes Then
                For cnt3 = 0 To objNodeList.ChildNodes.Count - 1
                    childNodeslvl1 = objNodeList.ChildNodes(cnt3)
                    If Not childNodeslvl1 Is Nothing Then
                        Select Case childNodeslvl1.Name.Replace(strVar, "")
                            Case "DeductSEZ"
                                If childNodeslvl1.HasChildNodes Then
                                    Dim childNodeslvl2 As XmlNode 'Level 2
                                    For cnt4 = 0 To childNodeslvl1.ChildNodes.Count - 1
                                        childNodeslvl2 = childNodeslvl1.ChildNodes(cnt4)
                                        If Not childNodeslvl2 Is Nothing Then
                                            Select Case childNodeslvl2.Name.Replace(strVar, "")
                                                Case "DedUs10Detail"
                                                    If childNodeslvl2.HasChildNodes Then
                                                        Dim childNodeslvl3 As XmlNode 'Level 3
                                                        For cnt5 = 0 To childNodeslvl2.ChildNodes.Count - 1
                                                            childNodeslvl3 = childNodeslvl2.ChildNodes(cnt5)
                                                            Select Case childNodeslvl3.Name.Replace(strVar, "")
                                                                Case "Undertaking"
                                                                    If childNodeslvl3.HasChildNodes Then
                                                                        ' The grid is resized to the number of entries only
                                                                        ' when there are more than 3. With 3 or fewer, the
                                                                        ' existing row count is kept.
                                                                        If childNodeslvl3.ChildNodes.Count > 3 Then
                                                                            sprSch10AA_Sheet1.RowCount = childNodeslvl3.ChildNodes.Count
                                                                        End If
                                                                        Dim childNodeslvl4 As XmlNode 'Level 4
                                                                        ' The row index is the child's position cnt6, so
                                                                        ' every Undertaking element writes from row 0 again,
                                                                        ' and a child with another name leaves its row
                                                                        ' unfilled.
                                                                        For cnt6 = 0 To childNodeslvl3.ChildNodes.Count - 1
                                                                            childNodeslvl4 = childNodeslvl3.ChildNodes(cnt6)
                                                                            If Not childNodeslvl4 Is Nothing Then
                                                                                Select Case childNodeslvl4.Name.Replace(strVar, "")
                                                                                    Case "DedFromUndertakingWithAy"
                                                                                        ' The first two children of each entry go to columns
                                                                                        ' 0 and 1 by position, whatever their names.
                                                                                        sprSch10AA_Sheet1.Cells(cnt6, 0).Text = childNodeslvl4.ChildNodes(0).InnerText
                                                                                        sprSch10AA_Sheet1.Cells(cnt6, 1).Text = childNodeslvl4.ChildNodes(1).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "TotalDedUs10Sub"
                                                                    ' Val turns the subtotal into a number, or 0 if the
                                                                    ' text is not numeric.
                                                                    txtTotal10AA.Text = Val(childNodeslvl3.InnerText)
                                                            End Select
                                                        Next
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' Each recognised ICDS child writes its fixed label to column 0 and its raw value to
        ' column 1 of the row at its own position cnt3. A child with any other name leaves its row
        ' unchanged.
        objNodeList = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If objNodeList Is Nothing Then Exit Sub
        If objNodeList.HasChildNodes Then
            Dim childNodeslvl1 As XmlNode 'Level 1
            For cnt3 = 0 To objNodeList.ChildNodes.Count - 1
                childNodeslvl1 = objNodeList.ChildNodes(cnt3)
                If Not childNodeslvl1 Is Nothing Then
                    Select Case childNodeslvl1.Name.Replace(strVar, "")
                        Case "AccPolicyAmt"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Accounting Policies"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "InventoriesValue"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Valuation of Inventories"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "ConstContractsAmt"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Construction Contracts"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "RevenueRcgAmt"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Revenue Recognition"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "TangibleFixedAsset"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Tangible Fixed Assets"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "ForeignExgRates"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Changes in Foreign Exchange Rates"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "GovtGrants"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Government Grants"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "Securities"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Securities"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "BorrowingCosts"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Borrowing Costs"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                        Case "ProvAssets"
                            sprSchICDS_Sheet1.Cells(cnt3, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                            sprSchICDS_Sheet1.Cells(cnt3, 1).Text = childNodeslvl1.InnerText
                    End Select
                End If
                ' This runs for every child, matched or not, so there is always a row past cnt3.
                ' For example, with RowCount 10, cnt3 = 9 raises it to 11.
                If cnt3 >= (sprSchICDS_Sheet1.RowCount - 1) Then sprSchICDS_Sheet1.RowCount += 1
            Next
        End If
        ' The change handler is called directly with no sender and no event arguments. It is
        ' reached only when ScheduleICDS was found.
        sprSchICDS_Change(Nothing, Nothing) 'Calculate Total
    End Sub

End Class
