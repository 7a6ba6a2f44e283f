' Loads the CYLA and BFLA schedules from the already loaded XmlDoc into the form's two set-off
' spreadsheets and its three loss text boxes. Each procedure finds its schedule with an XPath
' built from strVar and nsmgr and walks the schedule's direct children. Each child's element name
' picks a sheet row: 0 to 10 for income heads, 11 and 12 for totals and balances. The names of
' that child's grandchildren pick the column. XmlDoc, nsmgr and strVar are form state that must be
' set before either procedure is called.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills sprCurrYearSetoff_Sheet1 rows 0 to 12 and the txtHPLoss, txtBPLoss and txtOSLoss boxes
    ''' from the ScheduleCYLA element.
    ''' </summary>
    Private Sub ImportScheduleCYLA()
        ' Any failing statement is skipped and the next one runs, so a missing child or bad cell
        ' index leaves that cell unchanged instead of aborting the whole import.
        On Error Resume Next
        Dim iCntr As Integer = 0

        Dim Node1, ChildNode1, ScheduleOIANode As XmlNode
        Dim i1 As Integer
        ' The leading // searches the whole document, and only the first match is used if the
        ' schedule appears more than once.
        ScheduleOIANode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleCYLA", nsmgr)
        ' An absent schedule is not an error; the sheet and text boxes simply keep whatever they
        ' held before.
        If ScheduleOIANode Is Nothing Then Exit Sub
        If ScheduleOIANode.HasChildNodes Then
            For iCntr = 0 To ScheduleOIANode.ChildNodes.Count - 1
                Node1 = ScheduleOIANode.ChildNodes.Item(iCntr)
                If Not Node1 Is Nothing Then
                    ' Stripping strVar lets the same case labels match whether or not the element
                    ' names carry that text as a prefix.
                    Select Case Node1.Name.Replace(strVar, "")
                        Case "HP"
                            ' i1 is the sheet row for this head, for example STCG30Per maps to row
                            ' 5.
                            i1 = 0
                        Case "BusProfExclSpecProf"
                            i1 = 1
                        Case "SpeculationIncome"
                            i1 = 2
                        Case "SpecifiedBusIncome"
                            i1 = 3
                        Case "STCG15Per"
                            i1 = 4
                        Case "STCG30Per"
                            i1 = 5
                        Case "STCGAppRate"
                            i1 = 6
                        Case "LTCG10Per"
                            i1 = 7
                        Case "LTCG20Per"
                            i1 = 8
                        Case "OthSrcExclRaceHorseLottery"
                            i1 = 9
                        Case "ProfitFrmRaceHorse"
                            i1 = 10
                        Case "TotalCurYr"
                            ' Setting i1 to -1 keeps the row-filling block below from also
                            ' treating this totals element as an income head.
                            i1 = -1
                            ' Totals are read from this element's direct children, unlike the head
                            ' rows, which go one level deeper.
                            If ScheduleOIANode.ChildNodes.Item(iCntr).HasChildNodes Then
                                For i = 0 To ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Count - 1
                                    If Not ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i) Is Nothing Then
                                        Select Case ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYr"
                                                ' Val parses only the leading number, so "12,500"
                                                ' becomes 12 and non-numeric text becomes 0; the
                                                ' Double result is shown as text.
                                                txtHPLoss.Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotBusLoss"
                                                txtBPLoss.Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotOthSrcLossNoRaceHorse"
                                                txtOSLoss.Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "TotalLossSetOff"
                            ' Row 11 holds the column totals of set-off amounts for columns 2 to
                            ' 4.
                            i1 = -1
                            If ScheduleOIANode.ChildNodes.Item(iCntr).HasChildNodes Then
                                For i = 0 To ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Count - 1
                                    If Not ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i) Is Nothing Then
                                        Select Case ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).Name.Replace(strVar, "")
                                            Case "TotHPlossCurYrSetoff"
                                                ' Column 2 is house property, column 3 business and
                                                ' column 4 other sources, matching the per-head
                                                ' columns filled further down.
                                                Me.sprCurrYearSetoff_Sheet1.Cells(11, 2).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotBusLossSetoff"
                                                Me.sprCurrYearSetoff_Sheet1.Cells(11, 3).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotOthSrcLossNoRaceHorseSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(11, 4).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LossRemAftSetOff"
                            ' Row 12 holds the losses still left in each column after set-off.
                            i1 = -1
                            If ScheduleOIANode.ChildNodes.Item(iCntr).HasChildNodes Then
                                For i = 0 To ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Count - 1
                                    If Not ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i) Is Nothing Then
                                        Select Case ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).Name.Replace(strVar, "")
                                            Case "BalHPlossCurYrAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 2).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "BalBusLossAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 3).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "BalOthSrcLossNoRaceHorseAftSetoff"
                                                sprCurrYearSetoff_Sheet1.Cells(12, 4).Text = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                        End Select
                                    End If
                                Next
                            End If

                    End Select
                    ' Only the eleven head rows reach this block; total elements have already set
                    ' i1 to -1.
                    If i1 >= 0 And i1 <= 10 Then
                        If Node1.HasChildNodes Then
                            ' Values sit under the first child of the head element, so any later
                            ' children of Node1 are ignored.
                            For i = 0 To Node1.ChildNodes.Item(0).ChildNodes.Count - 1
                                ChildNode1 = Node1.ChildNodes.Item(0).ChildNodes.Item(i)
                                If Not ChildNode1 Is Nothing Then
                                    Select Case ChildNode1.Name.Replace(strVar, "")
                                        Case "IncOfCurYrUnderThatHead"
                                            ' For example, an IncOfCurYrAfterSetOff grandchild
                                            ' under STCG30Per lands in Cells(5, 5), and
                                            ' IncOfCurYrUnderThatHead lands in Cells(5, 1).
                                            sprCurrYearSetoff_Sheet1.Cells(i1, 1).Text = Val(ChildNode1.InnerText)
                                        Case "HPlossCurYrSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(i1, 2).Text = Val(ChildNode1.InnerText)
                                        Case "BusLossSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(i1, 3).Text = Val(ChildNode1.InnerText)
                                        Case "OthSrcLossNoRaceHorseSetoff"
                                            sprCurrYearSetoff_Sheet1.Cells(i1, 4).Text = Val(ChildNode1.InnerText)
                                        Case "IncOfCurYrAfterSetOff"
                                            sprCurrYearSetoff_Sheet1.Cells(i1, 5).Text = Val(ChildNode1.InnerText)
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
    ''' Fills sprSetoffBfLosses_Sheet1 from the ScheduleBFLA element using the same row-per-head,
    ''' column-per-field layout as ImportScheduleCYLA. Cells are written through Value rather than
    ''' Text.
    ''' </summary>
    Private Sub ImportScheduleBFLA()
        ' A failing statement is skipped, so a schedule with missing pieces is imported as far as
        ' it goes.
        On Error Resume Next
        Dim iCntr As Integer = 0

        Dim Node1, ScheduleOIANode As XmlNode
        Dim i1 As Integer
        ' Only the first ScheduleBFLA found anywhere in the document is read, and if there is none
        ' the sheet is left as it was.
        ScheduleOIANode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleBFLA", nsmgr)
        If ScheduleOIANode Is Nothing Then Exit Sub

        If ScheduleOIANode.HasChildNodes Then
            For iCntr = 0 To ScheduleOIANode.ChildNodes.Count - 1
                Node1 = ScheduleOIANode.ChildNodes.Item(iCntr)
                If Not Node1 Is Nothing Then
                    ' The row numbers match those in ImportScheduleCYLA, so each head occupies the
                    ' same row in both sheets.
                    Select Case Node1.Name.Replace(strVar, "")
                        Case "HP"
                            i1 = 0
                        Case "BusProfExclSpecProf"
                            i1 = 1
                        Case "SpeculationIncome"
                            i1 = 2
                        Case "SpecifiedBusIncome"
                            i1 = 3
                        Case "STCG15Per"
                            i1 = 4
                        Case "STCG30Per"
                            i1 = 5
                        Case "STCGAppRate"
                            i1 = 6
                        Case "LTCG10Per"
                            i1 = 7
                        Case "LTCG20Per"
                            i1 = 8
                        ' This label differs from the CYLA one (OthSrcExclRaceHorseLottery), so
                        ' each schedule must use its own element name for row 9.
                        Case "OthSrcExclRaceHorse"
                            i1 = 9
                        Case "ProfitFrmRaceHorse"
                            i1 = 10
                        Case "TotalBFLossSetOff"
                            ' The totals row gets -1 so its children are not also treated as head
                            ' columns.
                            i1 = -1
                            If ScheduleOIANode.ChildNodes.Item(iCntr).HasChildNodes Then
                                For i = 0 To ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Count - 1
                                    If Not ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i) Is Nothing Then
                                        Select Case (ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).Name.Replace(strVar, ""))
                                            Case "TotBFLossSetoff"
                                                ' Row 11 collects the total brought-forward loss,
                                                ' unabsorbed depreciation and allowance set-offs in
                                                ' columns 2, 3 and 4.
                                                sprSetoffBfLosses_Sheet1.Cells(11, 2).Value = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotUnabsorbedDeprSetoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 3).Value = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                            Case "TotAllUs35cl4Setoff"
                                                sprSetoffBfLosses_Sheet1.Cells(11, 4).Value = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(i).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        Case "IncomeOfCurrYrAftCYLABFLA"
                            ' Only the first child's text is taken, and it goes to Cells(12, 5),
                            ' the single figure in row 12. If the element has no child, the read
                            ' fails and is skipped.
                            sprSetoffBfLosses_Sheet1.Cells(12, 5).Value = Val(ScheduleOIANode.ChildNodes.Item(iCntr).ChildNodes.Item(0).InnerText)
                            ' This is assigned after the cell write, but the row block below still
                            ' sees -1 and skips this element.
                            i1 = -1
                    End Select
                    ' Rows 0 to 10 are filled from the first child of the head element, mirroring
                    ' the current-year sheet.
                    If i1 >= 0 And i1 <= 10 Then
                        If Node1.HasChildNodes Then
                            For i = 0 To Node1.ChildNodes.Item(0).ChildNodes.Count - 1
                                If Not Node1.ChildNodes.Item(0).ChildNodes.Item(i) Is Nothing Then
                                    Select Case Node1.ChildNodes.Item(0).ChildNodes.Item(i).Name.Replace(strVar, "")
                                        Case "IncOfCurYrUndHeadFromCYLA"
                                            ' Column 1 carries the income after current-year
                                            ' set-off, columns 2 to 4 the three kinds of
                                            ' brought-forward set-off, and column 5 the income
                                            ' remaining, all parsed with Val.
                                            sprSetoffBfLosses_Sheet1.Cells(i1, 1).Value = Val(Node1.ChildNodes.Item(0).ChildNodes.Item(i).InnerText)
                                        Case "BFlossPrevYrUndSameHeadSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(i1, 2).Value = Val(Node1.ChildNodes.Item(0).ChildNodes.Item(i).InnerText)
                                        Case "BFUnabsorbedDeprSetoff"
                                            sprSetoffBfLosses_Sheet1.Cells(i1, 3).Value = Val(Node1.ChildNodes.Item(0).ChildNodes.Item(i).InnerText)
                                        Case "BFAllUs35Cl4Setoff"
                                            sprSetoffBfLosses_Sheet1.Cells(i1, 4).Value = Val(Node1.ChildNodes.Item(0).ChildNodes.Item(i).InnerText)
                                        Case "IncOfCurYrAfterSetOffBFLosses"
                                            sprSetoffBfLosses_Sheet1.Cells(i1, 5).Value = Val(Node1.ChildNodes.Item(0).ChildNodes.Item(i).InnerText)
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
