' Copies values from an XML return held in the form's XmlDoc into the form's spreadsheet grids and
' text boxes. Each routine looks up one schedule element anywhere in the document with an XPath
' built from strVar and nsmgr, then walks that element's children and picks a target cell by child
' name after removing strVar from it. ImportScheduleCFL fills sprBfCfLosses_Sheet1, while
' ImportITR4ScheduleUD_10A_10AA handles ITRScheduleUD, Schedule10A, Schedule10AA and ScheduleICDS
' in that fixed order, each into its own grid and total boxes. Both routines read the form-level
' XmlDoc, nsmgr and strVar, and both run under On Error Resume Next, so a failing statement is
' skipped rather than stopping the import.
Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

#Region "For XML Import"
    ''' <summary>
    ''' Loads ScheduleCFL into sprBfCfLosses_Sheet1, one grid row per recognised child element, with
    ''' that row's columns taken from the element's first child; returns without changes when the
    ''' document has no ScheduleCFL element.
    ''' </summary>
    Private Sub ImportScheduleCFL()
        Dim icount As Integer
        ' A runtime error, such as a DateOfFiling that CDate cannot parse, skips only that
        ' statement, so the remaining cells are still filled.
        On Error Resume Next
        ' The leading // searches the whole document; strVar is prepended to the name here and
        ' stripped from child names below, so the Case labels compare bare element names.
        Dim MCountNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCFL", nsmgr)
        If MCountNode Is Nothing Then
            Exit Sub
        End If
        If MCountNode.HasChildNodes Then
            Dim MCountNodeE As XmlNode
            For i As Integer = 0 To MCountNode.ChildNodes.Count - 1
                MCountNodeE = MCountNode.ChildNodes(i)
                If Not MCountNodeE Is Nothing Then
                    ' Maps each element name to a fixed grid row: the eighth earlier year goes to
                    ' row 0, counting down to the previous year at row 7, followed by the total,
                    ' adjustment, current-year and summary rows 8 to 11.
                    Select Case MCountNodeE.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY"
                            icount = 0
                        Case "LossCFFromPrev7thYearFromAY"
                            icount = 1
                        Case "LossCFFromPrev6thYearFromAY"
                            icount = 2
                        Case "LossCFFromPrev5thYearFromAY"
                            icount = 3
                        Case "LossCFFromPrev4thYearFromAY"
                            icount = 4
                        Case "LossCFFromPrev3rdYearFromAY"
                            icount = 5
                        Case "LossCFFromPrev2ndYearFromAY"
                            icount = 6
                        Case "LossCFFromPrevYrToAY"
                            icount = 7
                        Case "TotalOfBFLossesEarlierYrs"
                            icount = 8
                        Case "AdjTotBFLossInBFLA"
                            icount = 9
                        Case "CurrentAYloss"
                            icount = 10
                        Case "TotalLossCFSummary"
                            icount = 11
                    End Select
                    ' Only the first child is examined, and only when it is LossSummaryDetail or
                    ' CarryFwdLossDetail; any later siblings of that detail element are ignored.
                    Select Case MCountNodeE.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If MCountNodeE.ChildNodes(0).HasChildNodes Then
                                Dim MCNE As XmlNode
                                For j As Integer = 0 To MCountNodeE.ChildNodes(0).ChildNodes.Count - 1
                                    MCNE = MCountNodeE.ChildNodes(0).ChildNodes(j)
                                    If Not MCNE Is Nothing Then
                                        Select Case MCNE.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' The date is rewritten day-first, e.g. an InnerText
                                                ' of 2015-09-30 is shown as 30/09/2015 in column 1.
                                                sprBfCfLosses_Sheet1.Cells(icount, 1).Text = Format(CDate(MCNE.InnerText), "dd/MM/yyyy")
                                            Case "HPLossCF"
                                                ' Val keeps the leading numeric part of the text and
                                                ' gives 0 when there is none, so an HPLossCF of 1500
                                                ' under LossCFFromPrev3rdYearFromAY puts 1500 in
                                                ' cell (5, 2).
                                                sprBfCfLosses_Sheet1.Cells(icount, 2).Text = Val(MCNE.InnerText)
                                            Case "BusLossOthThanSpecLossCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 3).Text = Val(MCNE.InnerText)
                                            Case "LossFrmSpecBusCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 4).Text = Val(MCNE.InnerText)
                                            Case "LossFrmSpecifiedBusCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 5).Text = Val(MCNE.InnerText)
                                            Case "STCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 6).Text = Val(MCNE.InnerText)
                                            Case "LTCGLossCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 7).Text = Val(MCNE.InnerText)
                                            Case "OthSrcLossRaceHorseCF"
                                                sprBfCfLosses_Sheet1.Cells(icount, 8).Text = Val(MCNE.InnerText)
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
    ''' Fills the UD, 10A, 10AA and ICDS grids and their total text boxes, one schedule after
    ''' another; a missing schedule among the first three is simply passed over, but a missing
    ''' ScheduleICDS ends the method before the ICDS change handler is called.
    ''' </summary>
    Private Sub ImportITR4ScheduleUD_10A_10AA()
        On Error Resume Next
        ' Grid row for the next ScheduleUD entry; row 0 is reserved for the current-year values.
        Dim iRowCount As Int32 = 1
        Dim MCountNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        If MCountNode Is Nothing Then
        Else
            If MCountNode.HasChildNodes Then
                Dim MCountNodeE As XmlNode
                For i As Integer = 0 To MCountNode.ChildNodes.Count - 1
                    MCountNodeE = MCountNode.ChildNodes(i)
                    If Not MCountNodeE Is Nothing Then
                        Select Case MCountNodeE.Name.Replace(strVar, "")
                            Case "CurrAssYr"
                                ' Current-year values share row 0, in columns 0, 3 and 6, which
                                ' line up with the AssYr, BalCFNY and AllowBalCFNY columns of the
                                ' entry rows.
                                sprSchUD_Sheet1.Cells(0, 0).Text = MCountNodeE.InnerText
                            Case "CurBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 3).Text = MCountNodeE.InnerText
                            Case "CurAllowBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 6).Text = MCountNodeE.InnerText
                            Case "ScheduleUD"
                                If MCountNodeE.HasChildNodes Then
                                    ' Keeps a spare row below the one being filled: with RowCount
                                    ' 3 and iRowCount 2, the test 2 >= 2 holds, so RowCount
                                    ' becomes 4 before row 2 is written.
                                    If iRowCount >= sprSchUD_Sheet1.RowCount - 1 Then
                                        sprSchUD_Sheet1.RowCount += 1
                                    End If
                                    For j As Int32 = 0 To MCountNodeE.ChildNodes.Count - 1
                                        Dim MCountNodeE_SC2 As XmlNode = MCountNodeE.ChildNodes.Item(j)
                                        If Not MCountNodeE_SC2 Is Nothing Then
                                            Select Case MCountNodeE_SC2.Name.Replace(strVar, "")
                                                Case "AssYr"
                                                    ' Entry cells receive InnerText unchanged, without
                                                    ' Val, unlike the six totals further down.
                                                    sprSchUD_Sheet1.Cells(iRowCount, 0).Text = MCountNodeE_SC2.InnerText
                                                Case "AmtBFUD"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 1).Text = MCountNodeE_SC2.InnerText
                                                Case "AmtDeprSOCY"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 2).Text = MCountNodeE_SC2.InnerText
                                                Case "BalCFNY"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 3).Text = MCountNodeE_SC2.InnerText
                                                Case "AmtBFUAllow"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 4).Text = MCountNodeE_SC2.InnerText
                                                Case "AmtAllowSOCY"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 5).Text = MCountNodeE_SC2.InnerText
                                                Case "AllowBalCFNY"
                                                    sprSchUD_Sheet1.Cells(iRowCount, 6).Text = MCountNodeE_SC2.InnerText
                                            End Select
                                        End If
                                    Next
                                    ' Advances only for ScheduleUD elements that had children, so
                                    ' an empty entry does not leave a blank row.
                                    iRowCount += 1
                                End If
                            Case "TotBFUDepritAmt"
                                ' Totals pass through Val, so a non-numeric total appears as 0.
                                txtUD1.Text = Val(MCountNodeE.InnerText)
                            Case "TotCurYrdepritSetoffInc"
                                txtUD2.Text = Val(MCountNodeE.InnerText)
                            Case "TotDepritBalCFNY"
                                txtUD3.Text = Val(MCountNodeE.InnerText)
                            Case "TotBFUAllowAmt"
                                txtUD4.Text = Val(MCountNodeE.InnerText)
                            Case "TotCurYrAllowSetoffInc"
                                txtUD5.Text = Val(MCountNodeE.InnerText)
                            Case "TotalBalCFNY"
                                txtUD6.Text = Val(MCountNodeE.InnerText)
                        End Select
                    End If
                Next
            End If
        End If
        iRowCount = 1
        ' Schedule10A rows are indexed by each child's position inside Undertaking rather than by
        ' iRowCount.
        MCountNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10A", nsmgr)
        If MCountNode Is Nothing Then
        Else
            If MCountNode.HasChildNodes Then
                Dim MCountNodeE As XmlNode
                For i As Integer = 0 To MCountNode.ChildNodes.Count - 1
                    MCountNodeE = MCountNode.ChildNodes(i)
                    If Not MCountNodeE Is Nothing Then
                        ' Expected nesting is DeductSEZ, then DedUs10Detail, then Undertaking
                        ' holding DedFromUndertakingWithAy entries, with TotalDedUs10Sub as a
                        ' sibling of Undertaking.
                        Select Case MCountNodeE.Name.Replace(strVar, "")
                            Case "DeductSEZ"
                                If MCountNodeE.HasChildNodes Then
                                    For j As Integer = 0 To MCountNodeE.ChildNodes.Count - 1
                                        Dim MCountNodeE_SC As XmlNode = MCountNodeE.ChildNodes(j)
                                        If Not MCountNodeE_SC Is Nothing Then
                                            Select Case MCountNodeE_SC.Name.Replace(strVar, "")
                                                Case "DedUs10Detail"

                                                    If MCountNodeE_SC.HasChildNodes Then
                                                        For k As Int32 = 0 To MCountNodeE_SC.ChildNodes.Count - 1
                                                            Dim MCountNodeE_SC2 As XmlNode = MCountNodeE_SC.ChildNodes.Item(k)
                                                            Select Case MCountNodeE_SC2.Name.Replace(strVar, "")
                                                                Case "Undertaking"
                                                                    If MCountNodeE_SC2.HasChildNodes Then
                                                                        ' The grid is resized only when Undertaking has more
                                                                        ' than three children, and then to exactly that
                                                                        ' count: 5 children give 5 rows, while 2 children
                                                                        ' leave the current row count as it is.
                                                                        If MCountNodeE_SC2.ChildNodes.Count > 3 Then
                                                                            sprSch10A_Sheet1.RowCount = MCountNodeE_SC2.ChildNodes.Count
                                                                        End If
                                                                        Dim MCountNodeE_SC3 As XmlNode
                                                                        For l As Int32 = 0 To MCountNodeE_SC2.ChildNodes.Count - 1
                                                                            MCountNodeE_SC3 = MCountNodeE_SC2.ChildNodes.Item(l)
                                                                            If Not MCountNodeE_SC3 Is Nothing Then
                                                                                Select Case MCountNodeE_SC3.Name.Replace(strVar, "")
                                                                                    Case "DedFromUndertakingWithAy"
                                                                                        ' Both columns come from the first and second
                                                                                        ' children by position, whatever their names;
                                                                                        ' because row l is the index within Undertaking, a
                                                                                        ' sibling with another name leaves its row
                                                                                        ' untouched.
                                                                                        sprSch10A_Sheet1.Cells(l, 0).Text = MCountNodeE_SC3.ChildNodes(0).InnerText
                                                                                        sprSch10A_Sheet1.Cells(l, 1).Text = MCountNodeE_SC3.ChildNodes(1).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "TotalDedUs10Sub"
                                                                    ' Val turns the total into a number, giving 0 for
                                                                    ' non-numeric text.
                                                                    txtTotal10A.Text = Val(MCountNodeE_SC2.InnerText)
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
        iRowCount = 1
        ' Schedule10AA has the same layout as Schedule10A and fills sprSch10AA_Sheet1 and
        ' txtTotal10AA in the same way.
        MCountNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If MCountNode Is Nothing Then
        Else
            If MCountNode.HasChildNodes Then
                Dim MCountNodeE As XmlNode
                For i As Integer = 0 To MCountNode.ChildNodes.Count - 1
                    MCountNodeE = MCountNode.ChildNodes(i)
                    If Not MCountNodeE Is Nothing Then
                        Select Case MCountNodeE.Name.Replace(strVar, "")
                            Case "DeductSEZ"
                                If MCountNodeE.HasChildNodes Then
                                    For j As Integer = 0 To MCountNodeE.ChildNodes.Count - 1
                                        Dim MCountNodeE_SC As XmlNode = MCountNodeE.ChildNodes(j)
                                        If Not MCountNodeE_SC Is Nothing Then
                                            Select Case MCountNodeE_SC.Name.Replace(strVar, "")
                                                Case "DedUs10Detail"

                                                    If MCountNodeE_SC.HasChildNodes Then
                                                        For k As Int32 = 0 To MCountNodeE_SC.ChildNodes.Count - 1
                                                            Dim MCountNodeE_SC2 As XmlNode = MCountNodeE_SC.ChildNodes.Item(k)
                                                            Select Case MCountNodeE_SC2.Name.Replace(strVar, "")
                                                                Case "Undertaking"
                                                                    If MCountNodeE_SC2.HasChildNodes Then
                                                                        If MCountNodeE_SC2.ChildNodes.Count > 3 Then
                                                                            sprSch10AA_Sheet1.RowCount = MCountNodeE_SC2.ChildNodes.Count
                                                                        End If
                                                                        Dim MCountNodeE_SC3 As XmlNode
                                                                        For l As Int32 = 0 To MCountNodeE_SC2.ChildNodes.Count - 1
                                                                            MCountNodeE_SC3 = MCountNodeE_SC2.ChildNodes.Item(l)
                                                                            If Not MCountNodeE_SC3 Is Nothing Then
                                                                                Select Case MCountNodeE_SC3.Name.Replace(strVar, "")
                                                                                    Case "DedFromUndertakingWithAy"
                                                                                        sprSch10AA_Sheet1.Cells(l, 0).Text = MCountNodeE_SC3.ChildNodes(0).InnerText
                                                                                        sprSch10AA_Sheet1.Cells(l, 1).Text = MCountNodeE_SC3.ChildNodes(1).InnerText
                                                                                End Select
                                                                            End If
                                                                        Next
                                                                    End If
                                                                Case "TotalDedUs10Sub"
                                                                    txtTotal10AA.Text = Val(MCountNodeE_SC2.InnerText)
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
        ' Unlike the earlier sections, a missing ScheduleICDS leaves the method at once, so
        ' sprSchICDS_Change is not run.
        MCountNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If MCountNode Is Nothing Then
            Exit Sub
        End If
        If MCountNode.HasChildNodes Then
            Dim MCountNodeE As XmlNode
            For i As Integer = 0 To MCountNode.ChildNodes.Count - 1
                MCountNodeE = MCountNode.ChildNodes(i)
                If Not MCountNodeE Is Nothing Then
                    Select Case MCountNodeE.Name.Replace(strVar, "")
                        Case "AccPolicyAmt"
                            ' Row i is the child's position in ScheduleICDS; column 0 receives a
                            ' fixed caption and column 1 the raw InnerText.
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Accounting Policies"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "InventoriesValue"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Valuation of Inventories"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "ConstContractsAmt"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Construction Contracts"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "RevenueRcgAmt"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Revenue Recognition"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "TangibleFixedAsset"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Tangible Fixed Assets"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "ForeignExgRates"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Changes in Foreign Exchange Rates"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "GovtGrants"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Government Grants"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "Securities"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Securities"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "BorrowingCosts"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Borrowing Costs"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                        Case "ProvAssets"
                            sprSchICDS_Sheet1.Cells(i, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                            sprSchICDS_Sheet1.Cells(i, 1).Text = MCountNodeE.InnerText
                    End Select
                End If
                ' Runs after every child, matched or not, so row i + 1 exists for the next child:
                ' with RowCount 10, reaching i = 9 raises it to 11.
                If i >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
            Next
        End If
        ' Calls the grid's change handler directly, passing Nothing for both sender and event
        ' arguments, so the handler runs once on the imported ICDS values.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub
#End Region
End Class
