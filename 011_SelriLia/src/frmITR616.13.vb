' Fills this form's spreadsheet grids and text boxes from an XML document in two passes:
' ImportSchedule80G copies donee rows and totals from the four donation groups under Schedule80G,
' and ImportITR6ScheduleUD copies year-wise rows from ITRScheduleUD and then the amounts under
' ScheduleICDS. Both methods find their section with a "//" XPath built from the strVar prefix and
' the supplied namespace manager. They strip that prefix from each child's name and route the
' value by a Select Case on what remains. A grid row's index comes from the child's position or
' from a running counter, and RowCount grows so a spare row stays below the last one written. Both
' run under On Error Resume Next, so a malformed or missing node leaves its cells untouched
' instead of aborting the import.
Imports System.Xml
Partial Public Class frmITR616
    Inherits Form

    ''' <summary>
    ''' Copies Schedule80G into four grids (spr80GA to spr80GD) and their total boxes, one grid per
    ''' donation group; the two grand totals go to txtTotalElgDonation and txtTotalDonations. It
    ''' reads only the first Schedule80G match in the document and returns quietly when there is
    ''' none.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as an out-of-range ChildNodes index or a failed cast, jumps to
        ' the next statement, so one bad node skips only that cell write and the import carries
        ' on.
        On Error Resume Next
        Dim nodeVar As XmlNode
        Dim nodeA As XmlNode
        ' The "//" axis searches the whole document, so this finds Schedule80G at any depth; if
        ' several exist, only the first in document order is read.
        nodeVar = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80G", nsmgr)
        If nodeVar Is Nothing Then
            Exit Sub
        End If
        If nodeVar.HasChildNodes Then
            For Each nodeA In nodeVar.ChildNodes
                If Not nodeA Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, so prefixed and
                    ' unprefixed element names both reach the same Case labels.
                    Select Case nodeA.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If nodeA.HasChildNodes Then
                                ' k is the child's position within the group, and it doubles as
                                ' the grid row, so total elements sharing the group also use up
                                ' row indexes; for example, three DoneeDetail elements followed by
                                ' two totals fill rows 0 to 2 and only grow the grid for indexes 3
                                ' and 4.
                                For k As Integer = 0 To nodeA.ChildNodes.Count - 1
                                    ' Ensures a spare row exists below row k: with RowCount 3 and
                                    ' k = 2, the test 2 < 2 fails and RowCount becomes 4, so the
                                    ' write to row 2 is never on the grid's last row.
                                    If Not (k < spr80GA_Sheet1.RowCount - 1) Then
                                        spr80GA_Sheet1.RowCount += 1
                                    End If
                                    Select Case nodeA.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If nodeA.ChildNodes(k).HasChildNodes Then
                                                For o As Integer = 0 To nodeA.ChildNodes(k).ChildNodes.Count - 1
                                                    ' A child that is not an element, such as a comment
                                                    ' or text node, fails this cast and is skipped by On
                                                    ' Error Resume Next.
                                                    Dim nodeC As XmlElement = CType(nodeA.ChildNodes(k).ChildNodes(o), XmlElement)
                                                    If Not nodeC Is Nothing Then
                                                        Select Case nodeC.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                ' Grid column layout for every donation group: 0
                                                                ' name, 1 to 4 address parts, 5 PAN, 6 donation
                                                                ' amount, 7 eligible amount.
                                                                spr80GA_Sheet1.Cells(k, 0).Text = nodeC.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(k, 5).Text = nodeC.InnerText
                                                            Case "AddressDetail"
                                                                ' Address parts are read by position, not by name,
                                                                ' so the first four children of AddressDetail must
                                                                ' come in this order; if there are fewer, the
                                                                ' missing indexes raise errors that leave those
                                                                ' cells unchanged.
                                                                spr80GA_Sheet1.Cells(k, 1).Text = nodeC.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(k, 2).Text = nodeC.ChildNodes(1).InnerText
                                                                ' The third address child goes through
                                                                ' TPITRMod1.DecodeState before display instead of
                                                                ' being shown as raw text.
                                                                spr80GA_Sheet1.Cells(k, 3).Text = TPITRMod1.DecodeState(nodeC.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(k, 4).Text = nodeC.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                ' Val takes the leading numeric part of the text, so
                                                                ' "1500" gives 1500, "1500abc" gives 1500, and an
                                                                ' empty or non-numeric value gives 0 rather than an
                                                                ' error.
                                                                spr80GA_Sheet1.Cells(k, 6).Value = Val(nodeC.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GA_Sheet1.Cells(k, 7).Value = Val(nodeC.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon100Percent"
                                            ' Passing through Val and back to a string normalises
                                            ' the text, for example "00250" shows as "250" and
                                            ' blank shows as "0".
                                            txtElgAmtTotal80GA.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                    End Select
                                Next
                            End If
                        ' Same row and column handling as the first group, but written to spr80GB
                        ' and the 80GB total boxes.
                        Case "Don50PercentNoApprReqd"
                            If nodeA.HasChildNodes Then
                                For k As Integer = 0 To nodeA.ChildNodes.Count - 1
                                    If Not (k < spr80GB_Sheet1.RowCount - 1) Then
                                        spr80GB_Sheet1.RowCount += 1
                                    End If
                                    Select Case nodeA.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If nodeA.ChildNodes(k).HasChildNodes Then
                                                For o As Integer = 0 To nodeA.ChildNodes(k).ChildNodes.Count - 1
                                                    Dim nodeC As XmlElement = CType(nodeA.ChildNodes(k).ChildNodes(o), XmlElement)
                                                    If Not nodeC Is Nothing Then
                                                        Select Case nodeC.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GB_Sheet1.Cells(k, 0).Text = nodeC.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(k, 5).Text = nodeC.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(k, 1).Text = nodeC.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(k, 2).Text = nodeC.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(k, 3).Text = TPITRMod1.DecodeState(nodeC.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(k, 4).Text = nodeC.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(k, 6).Value = Val(nodeC.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GB_Sheet1.Cells(k, 7).Value = Val(nodeC.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon50PercentNoApprReqd"
                                            txtElgAmtTotal80GB.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                    End Select
                                Next
                            End If
                        ' Its total elements are matched by the names TotElgDon100Percent and
                        ' TotDon100Percent, the same names used in the first group; the values
                        ' land in the 80GC boxes because this Case branch is selected by the
                        ' parent element.
                        Case "Don100PercentApprReqd"
                            If nodeA.HasChildNodes Then
                                For k As Integer = 0 To nodeA.ChildNodes.Count - 1
                                    If Not (k < spr80GC_Sheet1.RowCount - 1) Then
                                        spr80GC_Sheet1.RowCount += 1
                                    End If
                                    Select Case nodeA.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If nodeA.ChildNodes(k).HasChildNodes Then
                                                For o As Integer = 0 To nodeA.ChildNodes(k).ChildNodes.Count - 1
                                                    Dim nodeC As XmlElement = CType(nodeA.ChildNodes(k).ChildNodes(o), XmlElement)
                                                    If Not nodeC Is Nothing Then
                                                        Select Case nodeC.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GC_Sheet1.Cells(k, 0).Text = nodeC.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(k, 5).Text = nodeC.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(k, 1).Text = nodeC.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(k, 2).Text = nodeC.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(k, 3).Text = TPITRMod1.DecodeState(nodeC.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(k, 4).Text = nodeC.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(k, 6).Value = Val(nodeC.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GC_Sheet1.Cells(k, 7).Value = Val(nodeC.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon100Percent"
                                            txtElgAmtTotal80GC.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                        Case "TotDon100Percent"
                                            txtTotal80GC.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                    End Select
                                Next
                            End If
                        ' Same row and column handling as the other groups, written to spr80GD and
                        ' the 80GD total boxes.
                        Case "Don50PercentApprReqd"
                            If nodeA.HasChildNodes Then
                                For k As Integer = 0 To nodeA.ChildNodes.Count - 1
                                    If Not (k < spr80GD_Sheet1.RowCount - 1) Then
                                        spr80GD_Sheet1.RowCount += 1
                                    End If
                                    Select Case nodeA.ChildNodes(k).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If nodeA.ChildNodes(k).HasChildNodes Then
                                                For o As Integer = 0 To nodeA.ChildNodes(k).ChildNodes.Count - 1
                                                    Dim nodeC As XmlElement = CType(nodeA.ChildNodes(k).ChildNodes(o), XmlElement)
                                                    If Not nodeC Is Nothing Then
                                                        Select Case nodeC.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GD_Sheet1.Cells(k, 0).Text = nodeC.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(k, 5).Text = nodeC.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(k, 1).Text = nodeC.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(k, 2).Text = nodeC.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(k, 3).Text = TPITRMod1.DecodeState(nodeC.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(k, 4).Text = nodeC.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(k, 6).Value = Val(nodeC.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GD_Sheet1.Cells(k, 7).Value = Val(nodeC.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = CStr(Val(nodeA.ChildNodes(k).InnerText))
                                    End Select
                                Next
                            End If
                        Case "TotalEligibleDonationsUs80G"
                            ' The grand totals are copied as raw text without Val, so any leading
                            ' zeros or non-numeric content reach the text boxes unchanged.
                            txtTotalElgDonation.Text = nodeA.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = nodeA.InnerText
                    End Select
                End If
            Next
        End If
    End Sub

    ''' <summary>
    ''' Loads ITRScheduleUD into sprSchUD and txtUD1 to txtUD6, then ScheduleICDS into sprSchICDS,
    ''' and finally calls the ICDS grid's change handler. A missing ITRScheduleUD section does not
    ''' stop the ICDS pass, but a missing ScheduleICDS section returns before the handler call.
    ''' </summary>
    Private Sub ImportITR6ScheduleUD(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim nodeVar As XmlNode
        Dim nodeA As XmlNode
        Dim nodeB As XmlNode
        ' Row 0 of sprSchUD is reserved for the current-year values, so ScheduleUD entries start
        ' at row 1 and cntr counts them.
        Dim cntr As Integer = 1
        nodeVar = XmlDoc.SelectSingleNode("//" & strVar & "ITRScheduleUD", nsmgr)
        ' The empty Then branch only skips the UD section; control still falls through to the ICDS
        ' lookup below.
        If nodeVar Is Nothing Then
        Else
            If nodeVar.HasChildNodes Then
                For Each nodeA In nodeVar.ChildNodes
                    If Not nodeA Is Nothing Then
                        Select Case nodeA.Name.Replace(strVar, "")
                            Case "CurrAssYr"
                                ' The current-year values go to row 0 in columns 0, 3 and 6, the
                                ' same columns the year rows use for assessment year and the two
                                ' carried-forward balances.
                                sprSchUD_Sheet1.Cells(0, 0).Text = nodeA.InnerText
                            Case "CurBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 3).Text = nodeA.InnerText
                            Case "CurAllowBalCFNY"
                                sprSchUD_Sheet1.Cells(0, 6).Text = nodeA.InnerText
                            Case "ScheduleUD"
                                If nodeA.HasChildNodes Then
                                    ' The row is added before writing: with RowCount 2 and cntr =
                                    ' 1, 1 >= 1 holds and RowCount becomes 3, leaving a spare row
                                    ' below the one about to be filled.
                                    If cntr >= sprSchUD_Sheet1.RowCount - 1 Then
                                        sprSchUD_Sheet1.RowCount += 1
                                    End If
                                    For Each nodeB In nodeA.ChildNodes
                                        If Not nodeB Is Nothing Then
                                            Select Case nodeB.Name.Replace(strVar, "")
                                                Case "AssYr"
                                                    ' Each ScheduleUD child fills one column of row
                                                    ' cntr: 0 assessment year as text, then 1 to 6 as
                                                    ' Val numbers, so a non-numeric amount shows as 0.
                                                    sprSchUD_Sheet1.Cells(cntr, 0).Text = nodeB.InnerText
                                                Case "AmtBFUD"
                                                    sprSchUD_Sheet1.Cells(cntr, 1).Value = Val(nodeB.InnerText)
                                                Case "AmtDeprSOCY"
                                                    sprSchUD_Sheet1.Cells(cntr, 2).Value = Val(nodeB.InnerText)
                                                Case "BalCFNY"
                                                    sprSchUD_Sheet1.Cells(cntr, 3).Value = Val(nodeB.InnerText)
                                                Case "AmtBFUAllow"
                                                    sprSchUD_Sheet1.Cells(cntr, 4).Value = Val(nodeB.InnerText)
                                                Case "AmtAllowSOCY"
                                                    sprSchUD_Sheet1.Cells(cntr, 5).Value = Val(nodeB.InnerText)
                                                Case "AllowBalCFNY"
                                                    sprSchUD_Sheet1.Cells(cntr, 6).Value = Val(nodeB.InnerText)
                                            End Select
                                        End If
                                    Next
                                    ' cntr advances only for a ScheduleUD element that has
                                    ' children, so empty entries do not leave blank rows between
                                    ' filled ones.
                                    cntr += 1
                                End If
                            Case "TotBFUDepritAmt"
                                ' The six totals are copied as raw text, not through Val, unlike
                                ' the per-row amounts.
                                txtUD1.Text = nodeA.InnerText
                            Case "TotCurYrdepritSetoffInc"
                                txtUD2.Text = nodeA.InnerText
                            Case "TotDepritBalCFNY"
                                txtUD3.Text = nodeA.InnerText
                            Case "TotBFUAllowAmt"
                                txtUD4.Text = nodeA.InnerText
                            Case "TotCurYrAllowSetoffInc"
                                txtUD5.Text = nodeA.InnerText
                            Case "TotalBalCFNY"
                                txtUD6.Text = nodeA.InnerText
                        End Select
                    End If
                Next
            End If
        End If
        ' The ICDS section is independent of the UD section, and if it is absent the method
        ' returns before the handler call at the end.
        nodeVar = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleICDS", nsmgr)
        If nodeVar Is Nothing Then
            Exit Sub
        End If
        If nodeVar.HasChildNodes Then
            ' s is the child's position under ScheduleICDS and is used directly as the grid row,
            ' so an unrecognised child leaves its row blank instead of closing the gap.
            For s As Integer = 0 To nodeVar.ChildNodes.Count - 1
                nodeA = nodeVar.ChildNodes(s)
                If Not nodeA Is Nothing Then
                    Select Case nodeA.Name.Replace(strVar, "")
                        Case "AccPolicyAmt"
                            ' Column 0 receives a fixed caption chosen by the element name, and
                            ' column 1 receives that element's raw text.
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Accounting Policies"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "InventoriesValue"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Valuation of Inventories"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "ConstContractsAmt"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Construction Contracts"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "RevenueRcgAmt"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Revenue Recognition"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "TangibleFixedAsset"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Tangible Fixed Assets"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "ForeignExgRates"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Changes in Foreign Exchange Rates"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "GovtGrants"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Government Grants"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "Securities"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Securities"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "BorrowingCosts"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Borrowing Costs"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                        Case "ProvAssets"
                            sprSchICDS_Sheet1.Cells(s, 0).Text = "Provisions, Contingent Liabilities and Contingent Assets"
                            sprSchICDS_Sheet1.Cells(s, 1).Text = nodeA.InnerText
                    End Select
                End If
                ' Unlike the other grids, the row is added after writing: with RowCount 10 and s =
                ' 9, 9 >= 9 adds a tenth-plus row so row 10 exists when s reaches 10.
                If s >= sprSchICDS_Sheet1.RowCount - 1 Then
                    sprSchICDS_Sheet1.RowCount += 1
                End If
            Next
        End If
        ' The grid's change handler is called directly, with Nothing for both the sender and the
        ' event arguments, once all ICDS rows are in place; it runs only when ScheduleICDS was
        ' found.
        sprSchICDS_Change(Nothing, Nothing)
    End Sub

End Class
