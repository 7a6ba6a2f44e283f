' Loads three deduction schedules from an XML return document into the frmITR6 form's spreadsheet
' grids and text boxes, with one routine per schedule. Each routine finds its schedule element
' anywhere in the document with an XPath built from the strVar prefix and the schedule name,
' resolved through nsmgr. It then walks the children by position and picks each one by its name
' once strVar has been removed. Amounts go through Val, so non-numeric text becomes 0, and the
' Schedule80G routine adds grid rows as it goes. Each routine runs under On Error Resume Next, so
' a failed read skips only that statement and the import continues.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Writes Schedule80_IC amounts into column 3 of spr80ICIE_Sheet1 at fixed rows: rows 0 to 2
    ''' for the three direct deductions, rows 4 to 10 for the DeductInNorthEast entries, row 11 for
    ''' their total and row 12 for the schedule total. Row 3 is never written here. Child elements
    ''' are matched by name rather than position, so their order in the XML does not change which
    ''' row each one lands in.
    ''' </summary>
    Private Sub ImportSchedule80_IC(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' A missing ChildNodes index or a failed cell write raises an error, which skips only that
        ' statement, so a malformed entry leaves its cell unchanged and the other cells still
        ' load.
        On Error Resume Next

        Dim Sch80ICNode As XmlNode
        ' The double slash finds the first Schedule80_IC element at any depth. The element name
        ' carries the strVar prefix so that it matches how nsmgr maps the document's namespace.
        Sch80ICNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80_IC", nsmgr)
        ' A document without this schedule leaves the grid exactly as it was.
        If (Sch80ICNode Is Nothing) Then Exit Sub

        If (Sch80ICNode.HasChildNodes) Then
            Dim Sch80ICchildNode As XmlNode
            For i As Integer = 0 To Sch80ICNode.ChildNodes.Count - 1
                Sch80ICchildNode = Sch80ICNode.ChildNodes(i)
                If Not (Sch80ICchildNode Is Nothing) Then
                    ' Replace removes every occurrence of strVar from the qualified name, not only
                    ' the leading one. The bare local name that results is what the Case labels
                    ' are compared against.
                    Select Case Sch80ICchildNode.Name.Replace(strVar, "")
                        ' This label matches the element and does nothing with it, so the element
                        ' neither reaches another case nor writes anything.
                        Case "Sch80SectionCode"
                        Case "DeductInSikkim_Und"
                            ' The amount is read two levels down, from the first child of the
                            ' element's second child. With the value text "25000", Val returns
                            ' 25000 and cell (0, 3) receives it. If the text were "abc", the cell
                            ' would get 0.
                            spr80ICIE_Sheet1.Cells(0, 3).Value = Val(Sch80ICchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInHimachalP_Und"
                            spr80ICIE_Sheet1.Cells(1, 3).Value = Val(Sch80ICchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                        Case "DeductInUttaranchal_Und"
                            spr80ICIE_Sheet1.Cells(2, 3).Value = Val(Sch80ICchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                        ' The north-east block is a container whose children each map to their own
                        ' row, so it is walked with its own loop and name match, using the same
                        ' prefix stripping.
                        Case "DeductInNorthEast"
                            If (Sch80ICchildNode.HasChildNodes) Then
                                Dim Sch80ICNEchildNode As XmlNode
                                For NEIndex As Integer = 0 To Sch80ICchildNode.ChildNodes.Count - 1
                                    Sch80ICNEchildNode = Sch80ICchildNode.ChildNodes(NEIndex)
                                    If Not (Sch80ICNEchildNode Is Nothing) Then
                                        Select Case Sch80ICNEchildNode.Name.Replace(strVar, "")
                                            Case "Assam_Und"
                                                ' Each named entry uses the same two-level path,
                                                ' ChildNodes(1).ChildNodes(0), as the direct
                                                ' deductions above.
                                                spr80ICIE_Sheet1.Cells(4, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "ArunachalPradesh_Und"
                                                spr80ICIE_Sheet1.Cells(5, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Manipur_Und"
                                                spr80ICIE_Sheet1.Cells(6, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Mizoram_Und"
                                                spr80ICIE_Sheet1.Cells(7, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Meghalaya_Und"
                                                spr80ICIE_Sheet1.Cells(8, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Nagaland_Und"
                                                spr80ICIE_Sheet1.Cells(9, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            Case "Tripura_Und"
                                                spr80ICIE_Sheet1.Cells(10, 3).Value = Val(Sch80ICNEchildNode.ChildNodes(1).ChildNodes(0).InnerText)
                                            ' The north-east total is a leaf element, so its own
                                            ' InnerText is read directly rather than through
                                            ' nested children.
                                            Case "TotDeductInNorthEast"
                                                spr80ICIE_Sheet1.Cells(11, 3).Value = Val(Sch80ICNEchildNode.InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' The schedule total is also a leaf. Its InnerText goes through Val into
                        ' row 12, below the north-east total in row 11.
                        Case "TotSchedule80_IC"
                            spr80ICIE_Sheet1.Cells(12, 3).Value = Val(Sch80ICchildNode.InnerText)

                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Fills sprSch10AA_Sheet1 with one row per child of the Undertaking element and puts the
    ''' TotalDedUs10Sub text into txtTotalSch10AA. It descends four levels, DeductSEZ, then
    ''' DedUs10Detail, then Undertaking or TotalDedUs10Sub, then DedFromUndertakingWithAy, and
    ''' checks the name at each level.
    ''' </summary>
    Private Sub ImportSchedule10AA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Under this error mode, an undertaking entry with fewer than two children still gets the
        ' cells whose reads succeed, and the loop moves on to the next entry.
        On Error Resume Next
        Dim Row As Integer = 1
        Dim Sch10AANode As XmlNode
        ' If nothing matches this XPath, the routine exits at once and leaves the grid and the
        ' total box untouched.
        Sch10AANode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule10AA", nsmgr)
        If (Sch10AANode Is Nothing) Then Exit Sub

        If (Sch10AANode.HasChildNodes) Then
            Dim Sch10AAchildNode As XmlNode
            For i As Integer = 0 To Sch10AANode.ChildNodes.Count - 1
                Sch10AAchildNode = Sch10AANode.ChildNodes(i)
                If Not (Sch10AAchildNode Is Nothing) Then
                    ' Only DeductSEZ is handled at this level. Any sibling element under
                    ' Schedule10AA falls through the Select and is ignored.
                    Select Case Sch10AAchildNode.Name.Replace(strVar, "")
                        Case "DeductSEZ"

                            If (Sch10AAchildNode.HasChildNodes) Then
                                Dim DedSEZchildNode As XmlNode
                                For j As Integer = 0 To Sch10AAchildNode.ChildNodes.Count - 1
                                    DedSEZchildNode = Sch10AAchildNode.ChildNodes(j)
                                    If Not (DedSEZchildNode Is Nothing) Then
                                        Select Case DedSEZchildNode.Name.Replace(strVar, "")
                                            Case "DedUs10Detail"

                                                If (DedSEZchildNode.HasChildNodes) Then
                                                    Dim DedSEZDHIchildNode As XmlNode
                                                    For k As Integer = 0 To DedSEZchildNode.ChildNodes.Count - 1
                                                        DedSEZDHIchildNode = DedSEZchildNode.ChildNodes(k)
                                                        ' Both Undertaking and TotalDedUs10Sub are looked
                                                        ' for among the children of DedUs10Detail, so the
                                                        ' total can come before or after the undertaking
                                                        ' list.
                                                        Select Case DedSEZDHIchildNode.Name.Replace(strVar, "")
                                                            Case "Undertaking"

                                                                If (DedSEZDHIchildNode.HasChildNodes) Then
                                                                    ' The row count is set, not added to, and only when
                                                                    ' there are more than three children. With five
                                                                    ' children the grid gets exactly five rows, indexes
                                                                    ' 0 to 4. With three or fewer, the grid keeps
                                                                    ' whatever row count it already had.
                                                                    If (DedSEZDHIchildNode.ChildNodes.Count > 3) Then
                                                                        sprSch10AA_Sheet1.RowCount = DedSEZDHIchildNode.ChildNodes.Count
                                                                    End If
                                                                    Dim UndertakingchildNode As XmlNode
                                                                    ' Index counts every child of Undertaking, not just
                                                                    ' matching ones, so a child with any other name
                                                                    ' leaves its row blank and the rows after it keep
                                                                    ' their positions.
                                                                    For Index As Integer = 0 To DedSEZDHIchildNode.ChildNodes.Count - 1
                                                                        UndertakingchildNode = DedSEZDHIchildNode.ChildNodes(Index)
                                                                        If Not (UndertakingchildNode Is Nothing) Then
                                                                            Select Case UndertakingchildNode.Name.Replace(strVar, "")
                                                                                ' Each matching entry fills columns 0 and 1 of row
                                                                                ' Index from its first and second children.
                                                                                Case "DedFromUndertakingWithAy"

                                                                                    ' Text is assigned as-is, with no Val conversion, so
                                                                                    ' whatever text the entry holds is shown unchanged
                                                                                    ' in the grid.
                                                                                    sprSch10AA_Sheet1.Cells(Index, 0).Text = UndertakingchildNode.ChildNodes(0).InnerText
                                                                                    sprSch10AA_Sheet1.Cells(Index, 1).Text = UndertakingchildNode.ChildNodes(1).InnerText

                                                                            End Select
                                                                        End If
                                                                    Next
                                                                End If
                                                            ' The total is copied as raw text rather than
                                                            ' through Val, so it appears exactly as written in
                                                            ' the XML.
                                                            Case "TotalDedUs10Sub"
                                                                txtTotalSch10AA.Text = DedSEZDHIchildNode.InnerText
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

    End Sub

    ''' <summary>
    ''' Fills four donee grids, spr80GA to spr80GD, from the four Schedule80G donation groups, and
    ''' fills the matching eligible-amount and total text boxes. The two schedule-wide totals go to
    ''' their own boxes. All four group branches share one structure and differ only in their
    ''' element names and the controls they write to.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next

        Dim Sch80GNode As XmlNode
        Sch80GNode = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80G", nsmgr)
        If (Sch80GNode Is Nothing) Then Exit Sub

        If (Sch80GNode.HasChildNodes) Then
            Dim Sch80GchildNode As XmlNode
            For i As Integer = 0 To Sch80GNode.ChildNodes.Count - 1
                Sch80GchildNode = Sch80GNode.ChildNodes(i)
                If Not (Sch80GchildNode Is Nothing) Then
                    Select Case Sch80GchildNode.Name.Replace(strVar, "")
                        ' Each child of the group is placed at grid row iSchJ, its position among
                        ' the group's children. With the children DoneeDetail, DoneeDetail,
                        ' TotElgDon100Percent and TotDon100Percent, the donees fill rows 0 and 1,
                        ' and the two totals go to text boxes without writing any row.
                        Case "Don100Percent"
                            If Sch80GchildNode.HasChildNodes Then
                                For iSchJ As Integer = 0 To Sch80GchildNode.ChildNodes.Count - 1
                                    ' This grows the grid by one row whenever iSchJ reaches the
                                    ' second-to-last row, so at least one row always stays below
                                    ' the one being filled. With RowCount 3, iSchJ 0 and 1 add
                                    ' nothing. At iSchJ 2, the test 2 < 2 fails, so RowCount
                                    ' becomes 4. The check also runs for total elements, so they
                                    ' can add rows too.
                                    If Not iSchJ < spr80GA_Sheet1.RowCount - 1 Then
                                        spr80GA_Sheet1.RowCount += 1
                                    End If
                                    ' The group's own children are matched by name after removing
                                    ' strVar, just as the top-level children are.
                                    Select Case Sch80GchildNode.ChildNodes(iSchJ).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If Sch80GchildNode.ChildNodes(iSchJ).HasChildNodes Then
                                                For iSubSchJ As Integer = 0 To Sch80GchildNode.ChildNodes(iSchJ).ChildNodes.Count - 1
                                                    ' Each donee field is matched by name, so DoneeName,
                                                    ' DoneePAN, AddressDetail and the amounts can come
                                                    ' in any order within a DoneeDetail.
                                                    Dim eleSchJ As XmlElement = Sch80GchildNode.ChildNodes(iSchJ).ChildNodes(iSubSchJ)
                                                    If Not eleSchJ Is Nothing Then
                                                        Select Case eleSchJ.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GA_Sheet1.Cells(iSchJ, 0).Text = eleSchJ.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(iSchJ, 5).Text = eleSchJ.InnerText
                                                            ' The address parts are read by position: children 0
                                                            ' and 1 go to columns 1 and 2, child 2 goes through
                                                            ' DecodeState into column 3, and child 3 goes into
                                                            ' column 4. Reordering the children in the XML would
                                                            ' shift which column each part lands in.
                                                            Case "AddressDetail"
                                                                spr80GA_Sheet1.Cells(iSchJ, 1).Text = eleSchJ.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(iSchJ, 2).Text = eleSchJ.ChildNodes(1).InnerText
                                                                ' Column 3 shows the result of DecodeState applied
                                                                ' to the third address child's text, not the raw XML
                                                                ' value.
                                                                spr80GA_Sheet1.Cells(iSchJ, 3).Text = DecodeState(eleSchJ.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(iSchJ, 4).Text = eleSchJ.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                ' Both amounts are stored as numeric cell values
                                                                ' through Val, for example "5000" becomes 5000. Name
                                                                ' and address cells are set through Text instead.
                                                                spr80GA_Sheet1.Cells(iSchJ, 6).Value = Val(eleSchJ.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GA_Sheet1.Cells(iSchJ, 7).Value = Val(eleSchJ.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If

                                        ' Val returns a Double, which is converted back to text
                                        ' for the box, so "1200" shows as 1200 and text that does
                                        ' not start with a number shows as 0.
                                        Case "TotElgDon100Percent"
                                            txtElgAmtTotal80GA.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)

                                    End Select

                                Next
                            End If
                        ' This branch works the same way as Don100Percent, but uses spr80GB_Sheet1
                        ' and the 80GB text boxes.
                        Case "Don50PercentNoApprReqd"
                            If Sch80GchildNode.HasChildNodes Then
                                For iSchJ As Integer = 0 To Sch80GchildNode.ChildNodes.Count - 1
                                    ' This uses the same growth rule as the first grid, so rows
                                    ' are always kept at least iSchJ + 2.
                                    If Not iSchJ < spr80GB_Sheet1.RowCount - 1 Then
                                        spr80GB_Sheet1.RowCount += 1
                                    End If
                                    Select Case Sch80GchildNode.ChildNodes(iSchJ).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If Sch80GchildNode.ChildNodes(iSchJ).HasChildNodes Then
                                                For iSubSchJ As Integer = 0 To Sch80GchildNode.ChildNodes(iSchJ).ChildNodes.Count - 1
                                                    Dim eleSchJ As XmlElement = Sch80GchildNode.ChildNodes(iSchJ).ChildNodes(iSubSchJ)
                                                    If Not eleSchJ Is Nothing Then
                                                        Select Case eleSchJ.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GB_Sheet1.Cells(iSchJ, 0).Text = eleSchJ.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(iSchJ, 5).Text = eleSchJ.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(iSchJ, 1).Text = eleSchJ.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(iSchJ, 2).Text = eleSchJ.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(iSchJ, 3).Text = DecodeState(eleSchJ.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(iSchJ, 4).Text = eleSchJ.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(iSchJ, 6).Value = Val(eleSchJ.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GB_Sheet1.Cells(iSchJ, 7).Value = Val(eleSchJ.InnerText)

                                                        End Select
                                                    End If

                                                Next
                                            End If
                                        Case "TotElgDon50PercentNoApprReqd"
                                            txtElgAmtTotal80GB.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)

                                    End Select

                                Next
                            End If
                        ' This branch works the same way again, but uses spr80GC_Sheet1 and the
                        ' 80GC text boxes.
                        Case "Don100PercentApprReqd"
                            If Sch80GchildNode.HasChildNodes Then
                                For iSchJ As Integer = 0 To Sch80GchildNode.ChildNodes.Count - 1
                                    If Not iSchJ < spr80GC_Sheet1.RowCount - 1 Then
                                        spr80GC_Sheet1.RowCount += 1
                                    End If
                                    Select Case Sch80GchildNode.ChildNodes(iSchJ).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If Sch80GchildNode.ChildNodes(iSchJ).HasChildNodes Then
                                                For iSubSchJ As Integer = 0 To Sch80GchildNode.ChildNodes(iSchJ).ChildNodes.Count - 1
                                                    Dim eleSchJ As XmlElement = Sch80GchildNode.ChildNodes(iSchJ).ChildNodes(iSubSchJ)
                                                    If Not eleSchJ Is Nothing Then
                                                        Select Case eleSchJ.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GC_Sheet1.Cells(iSchJ, 0).Text = eleSchJ.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(iSchJ, 5).Text = eleSchJ.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(iSchJ, 1).Text = eleSchJ.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(iSchJ, 2).Text = eleSchJ.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(iSchJ, 3).Text = DecodeState(eleSchJ.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(iSchJ, 4).Text = eleSchJ.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(iSchJ, 6).Value = Val(eleSchJ.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GC_Sheet1.Cells(iSchJ, 7).Value = Val(eleSchJ.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Either element name fills the 80GC boxes, so a group
                                        ' whose totals use the shorter Don100Percent names still
                                        ' has its totals loaded. If both names appear, the later
                                        ' element in document order overwrites the earlier one.
                                        Case "TotElgDon100Percent", "TotElgDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)
                                        Case "TotDon100Percent", "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)

                                    End Select

                                Next
                            End If
                        ' This branch follows the same pattern for spr80GD_Sheet1 and the 80GD
                        ' text boxes.
                        Case "Don50PercentApprReqd"
                            If Sch80GchildNode.HasChildNodes Then
                                For iSchJ As Integer = 0 To Sch80GchildNode.ChildNodes.Count - 1
                                    If Not iSchJ < spr80GD_Sheet1.RowCount - 1 Then
                                        spr80GD_Sheet1.RowCount += 1
                                    End If
                                    Select Case Sch80GchildNode.ChildNodes(iSchJ).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If Sch80GchildNode.ChildNodes(iSchJ).HasChildNodes Then
                                                For iSubSchJ As Integer = 0 To Sch80GchildNode.ChildNodes(iSchJ).ChildNodes.Count - 1
                                                    Dim eleSchJ As XmlElement = Sch80GchildNode.ChildNodes(iSchJ).ChildNodes(iSubSchJ)
                                                    If Not eleSchJ Is Nothing Then
                                                        Select Case eleSchJ.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GD_Sheet1.Cells(iSchJ, 0).Text = eleSchJ.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(iSchJ, 5).Text = eleSchJ.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(iSchJ, 1).Text = eleSchJ.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(iSchJ, 2).Text = eleSchJ.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(iSchJ, 3).Text = DecodeState(eleSchJ.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(iSchJ, 4).Text = eleSchJ.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(iSchJ, 6).Value = Val(eleSchJ.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GD_Sheet1.Cells(iSchJ, 7).Value = Val(eleSchJ.InnerText)

                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotElgDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = Val(Sch80GchildNode.ChildNodes(iSchJ).InnerText)

                                    End Select

                                Next
                            End If
                        ' The two schedule-wide totals are copied as raw InnerText without Val,
                        ' unlike the per-group totals above, so text that is not a number still
                        ' shows as written.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = Sch80GchildNode.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = Sch80GchildNode.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
End Class
