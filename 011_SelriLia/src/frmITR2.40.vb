' Loads values from an XML document into this form's grids and text boxes, with one method per
' schedule: carried-forward losses, donations in four categories, and a two-column deduction list.
' Each method looks up its schedule's root element anywhere in the document, using the prefix in
' strVar plus the given root name resolved through nsmgr. If that element is absent, the method
' returns without touching the form. Child element names are compared after the prefix is
' stripped, and each match decides which row, column or text box receives the element's text.
' Cells are addressed by fixed indices, so the grids must already have the layout these methods
' expect, and the deduction import finishes by running the deduction grid's change handler.
Imports System.Xml
Imports FarPoint.Win.Spread

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Import XML"
    ''' <summary>
    ''' Import Schedule CFL (losses carried forward)
    ''' </summary>
    Private Sub ImportScheduleCFL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' RowIndex is set by the name match on each child of the root and then reused for every
        ' detail field read under that child, so all values of one year land on one grid row.
        Dim RowIndex As Integer
        Dim ChildNode As XmlNode
        Dim chlindex As Integer
        Dim ChildNode1 As XmlNode
        Dim ChildNode2 As XmlNode
        Dim chlindex1 As Integer

        ' The "//" path searches the whole document, so the schedule root may sit at any depth,
        ' and the first match in document order is used. The prefix in strVar must be one that
        ' nsmgr maps, since XPath raises an exception for an undeclared prefix.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then Exit Sub
        ' Each direct child of the root stands for one row of the loss grid; the loop walks them
        ' by position and relies only on their names, not their order.
        If ChildNode.HasChildNodes = True Then
            For chlindex = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode1 = ChildNode.ChildNodes(chlindex)
                If ChildNode1 IsNot Nothing Then
                    ' The eight earlier years fill rows 0 to 7, oldest first, followed by the
                    ' summary rows 8 to 11. For example, with strVar "ITRForm:", the element
                    ' "ITRForm:LossCFFromPrev3rdYearFromAY" becomes "LossCFFromPrev3rdYearFromAY"
                    ' after the prefix is removed and selects row 5.
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "LossCFFromPrev8thYearFromAY" : RowIndex = 0
                        Case "LossCFFromPrev7thYearFromAY" : RowIndex = 1
                        Case "LossCFFromPrev6thYearFromAY" : RowIndex = 2
                        Case "LossCFFromPrev5thYearFromAY" : RowIndex = 3
                        Case "LossCFFromPrev4thYearFromAY" : RowIndex = 4
                        Case "LossCFFromPrev3rdYearFromAY" : RowIndex = 5
                        Case "LossCFFromPrev2ndYearFromAY" : RowIndex = 6
                        Case "LossCFFromPrevYrToAY" : RowIndex = 7
                        Case "TotalOfBFLossesEarlierYrs" : RowIndex = 8
                        Case "AdjTotBFLossInBFLA" : RowIndex = 9
                        Case "CurrentAYloss" : RowIndex = 10
                        Case "TotalLossCFSummary" : RowIndex = 11
                    End Select
                    ' Only the first child of the year element is examined. Its fields are read
                    ' only when it is one of the two detail wrappers named here, so a wrapper with
                    ' any other name leaves the row unchanged.
                    Select Case ChildNode1.ChildNodes(0).Name.Replace(strVar, "")
                        Case "LossSummaryDetail", "CarryFwdLossDetail"
                            If ChildNode1.ChildNodes(0).HasChildNodes = True Then
                                ' Fields inside the wrapper are matched by name, so their order
                                ' does not matter. Names other than the five handled below are
                                ' ignored.
                                For chlindex1 = 0 To ChildNode1.ChildNodes(0).ChildNodes.Count - 1
                                    ChildNode2 = ChildNode1.ChildNodes(0).ChildNodes(chlindex1)
                                    If ChildNode2 IsNot Nothing Then
                                        Select Case ChildNode2.Name.Replace(strVar, "")
                                            Case "DateOfFiling"
                                                ' CDate parses the text using the current culture,
                                                ' and Format rewrites it as day/month/year; for
                                                ' example, "2019-07-31" becomes "31/07/2019". An
                                                ' empty value leaves the cell as it was.
                                                If ChildNode2.InnerText <> "" Then sprBfCfLosses_Sheet1.Cells(RowIndex, 1).Text = Format(CDate(ChildNode2.InnerText), "dd/MM/yyyy")
                                            ' Columns 2 to 5 take the four loss amounts as raw
                                            ' text with no numeric conversion; the element name
                                            ' alone picks the column.
                                            Case "HPLossCF" : sprBfCfLosses_Sheet1.Cells(RowIndex, 2).Text = ChildNode2.InnerText
                                            Case "STCGLossCF" : sprBfCfLosses_Sheet1.Cells(RowIndex, 3).Text = ChildNode2.InnerText
                                            Case "LTCGLossCF" : sprBfCfLosses_Sheet1.Cells(RowIndex, 4).Text = ChildNode2.InnerText
                                            Case "OthSrcLossRaceHorseCF" : sprBfCfLosses_Sheet1.Cells(RowIndex, 5).Text = ChildNode2.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub


#Region "Import Schedule Deductions"
    ''' <summary>
    ''' Each of the four category elements under the root fills its own grid (sheets suffixed A to
    ''' D) and its own pair of total text boxes. Two elements placed directly under the root fill
    ''' the overall totals.
    ''' </summary>
    Private Sub ImportSchedule80G(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim ChildNode As XmlNode
        Dim ChildNode1 As XmlNode
        Dim nodeIndex As Integer
        Dim chlindex As Integer
        Dim chlindex1 As Integer
        Dim chlindex2 As Integer
        Dim chlindex3 As Integer
        Dim eleIndex As Integer
        Dim Ele As XmlElement

        ' The root lookup works the same way as in the loss import. A missing root leaves all four
        ' grids and every total box untouched.
        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then Exit Sub
        If ChildNode.HasChildNodes = True Then
            For nodeIndex = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode1 = ChildNode.ChildNodes(nodeIndex)
                If ChildNode1 IsNot Nothing Then
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "Don100Percent"
                            If ChildNode1.HasChildNodes = True Then
                                ' Rows are indexed by each child's position among all its
                                ' siblings, including the total elements, so the row count is set
                                ' to the child count. For example, three donees plus two totals
                                ' make five children, giving five rows with donees in rows 0 to 2
                                ' and rows 3 and 4 unwritten. With three or fewer children the
                                ' sheet keeps its current row count.
                                If ChildNode1.ChildNodes.Count > 3 Then spr80GA_Sheet1.RowCount = ChildNode1.ChildNodes.Count
                                ' chlindex doubles as the grid row, so a donee's row is its
                                ' position in the XML, not a running count of donees.
                                For chlindex = 0 To ChildNode1.ChildNodes.Count - 1
                                    Select Case ChildNode1.ChildNodes(chlindex).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode1.ChildNodes(chlindex).HasChildNodes = True Then
                                                For eleIndex = 0 To ChildNode1.ChildNodes(chlindex).ChildNodes.Count - 1
                                                    ' Each donee's fields are matched by name, so the
                                                    ' order of name, PAN, address and amounts inside the
                                                    ' donee element does not matter.
                                                    Ele = DirectCast(ChildNode1.ChildNodes(chlindex).ChildNodes(eleIndex), XmlElement)
                                                    If Ele IsNot Nothing Then
                                                        Select Case Ele.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GA_Sheet1.Cells(chlindex, 0).Text = Ele.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(chlindex, 5).Text = Ele.InnerText
                                                            ' Address parts are read by position, not by name.
                                                            ' Child 0 goes to column 1 and child 1 to column 2;
                                                            ' child 2 passes through DecodeState into column 3,
                                                            ' and child 3 goes to column 4. The order of the
                                                            ' address children in the XML therefore decides the
                                                            ' columns.
                                                            Case "AddressDetail"
                                                                spr80GA_Sheet1.Cells(chlindex, 1).Text = IIf(Ele.ChildNodes(0) Is Nothing, 0, Ele.ChildNodes(0).InnerText)
                                                                spr80GA_Sheet1.Cells(chlindex, 2).Text = IIf(Ele.ChildNodes(1) Is Nothing, 0, Ele.ChildNodes(1).InnerText)
                                                                spr80GA_Sheet1.Cells(chlindex, 3).Text = IIf(Ele.ChildNodes(2) Is Nothing, "", DecodeState(Ele.ChildNodes(2).InnerText))
                                                                spr80GA_Sheet1.Cells(chlindex, 4).Text = IIf(Ele.ChildNodes(3) Is Nothing, 0, Ele.ChildNodes(3).InnerText)
                                                            Case "DonationAmt"
                                                                ' Columns 6 and 7 receive the donated and eligible
                                                                ' amounts as text, without numeric conversion.
                                                                spr80GA_Sheet1.Cells(chlindex, 6).Text = Ele.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GA_Sheet1.Cells(chlindex, 7).Text = Ele.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        ' Category totals go to text boxes rather than the grid,
                                        ' even though their positions still count toward the row
                                        ' indices of later donees.
                                        Case "TotEligibleDon100Percent"
                                            txtElgAmtTotal80GA.Text = ChildNode1.ChildNodes(chlindex).InnerText
                                        Case "TotDon100Percent"
                                            txtTotal80GA.Text = ChildNode1.ChildNodes(chlindex).InnerText
                                    End Select
                                Next
                            End If
                        ' This category has the same structure as the one above, but its results
                        ' go to the B sheet and its own total boxes; chlindex1 again serves as
                        ' both child position and grid row.
                        Case "Don50PercentNoApprReqd"
                            If ChildNode1.HasChildNodes = True Then
                                If ChildNode1.ChildNodes.Count > 3 Then spr80GB_Sheet1.RowCount = ChildNode1.ChildNodes.Count
                                For chlindex1 = 0 To ChildNode1.ChildNodes.Count - 1
                                    Select Case ChildNode1.ChildNodes(chlindex1).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode1.ChildNodes(chlindex1).HasChildNodes = True Then
                                                For eleIndex = 0 To ChildNode1.ChildNodes(chlindex1).ChildNodes.Count - 1
                                                    Ele = DirectCast(ChildNode1.ChildNodes(chlindex1).ChildNodes(eleIndex), XmlElement)
                                                    If Ele IsNot Nothing Then
                                                        Select Case Ele.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GB_Sheet1.Cells(chlindex1, 0).Text = Ele.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(chlindex1, 5).Text = Ele.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(chlindex1, 1).Text = IIf(Ele.ChildNodes(0) Is Nothing, 0, Ele.ChildNodes(0).InnerText)
                                                                spr80GB_Sheet1.Cells(chlindex1, 2).Text = IIf(Ele.ChildNodes(1) Is Nothing, 0, Ele.ChildNodes(1).InnerText)
                                                                spr80GB_Sheet1.Cells(chlindex1, 3).Text = IIf(Ele.ChildNodes(0) Is Nothing, "", DecodeState(Ele.ChildNodes(2).InnerText))
                                                                spr80GB_Sheet1.Cells(chlindex1, 4).Text = Ele.ChildNodes(3).InnerText
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(chlindex1, 6).Text = Ele.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GB_Sheet1.Cells(chlindex1, 7).Text = Ele.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50Percent"
                                            txtElgAmtTotal80GB.Text = ChildNode1.ChildNodes(chlindex1).InnerText
                                        Case "TotDon50PercentNoApprReqd"
                                            txtTotal80GB.Text = ChildNode1.ChildNodes(chlindex1).InnerText
                                    End Select
                                Next
                            End If
                        ' This is the third category, written to the C sheet with the same row,
                        ' column and total-box rules.
                        Case "Don100PercentApprReqd"
                            If ChildNode1.HasChildNodes = True Then
                                If ChildNode1.ChildNodes.Count > 3 Then spr80GC_Sheet1.RowCount = ChildNode1.ChildNodes.Count
                                For chlindex2 = 0 To ChildNode1.ChildNodes.Count - 1
                                    Select Case ChildNode1.ChildNodes(chlindex2).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode1.ChildNodes(chlindex2).HasChildNodes = True Then
                                                For eleIndex = 0 To ChildNode1.ChildNodes(chlindex2).ChildNodes.Count - 1
                                                    Ele = DirectCast(ChildNode1.ChildNodes(chlindex2).ChildNodes(eleIndex), XmlElement)
                                                    If Ele IsNot Nothing Then
                                                        Select Case Ele.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GC_Sheet1.Cells(chlindex2, 0).Text = Ele.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(chlindex2, 5).Text = Ele.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(chlindex2, 1).Text = IIf(Ele.ChildNodes(0) Is Nothing, 0, Ele.ChildNodes(0).InnerText)
                                                                spr80GC_Sheet1.Cells(chlindex2, 2).Text = IIf(Ele.ChildNodes(1) Is Nothing, 0, Ele.ChildNodes(1).InnerText)
                                                                spr80GC_Sheet1.Cells(chlindex2, 3).Text = IIf(Ele.ChildNodes(2) Is Nothing, "", DecodeState(Ele.ChildNodes(2).InnerText))
                                                                spr80GC_Sheet1.Cells(chlindex2, 4).Text = IIf(Ele.ChildNodes(3) Is Nothing, 0, Ele.ChildNodes(3).InnerText)
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(chlindex2, 6).Text = Ele.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GC_Sheet1.Cells(chlindex2, 7).Text = Ele.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon100PercentApprReqd"
                                            txtElgAmtTotal80GC.Text = ChildNode1.ChildNodes(chlindex2).InnerText
                                        Case "TotDon100PercentApprReqd"
                                            txtTotal80GC.Text = ChildNode1.ChildNodes(chlindex2).InnerText
                                    End Select
                                Next
                            End If
                        ' This is the fourth category, written to the D sheet with the same row,
                        ' column and total-box rules.
                        Case "Don50PercentApprReqd"
                            If ChildNode1.HasChildNodes = True Then
                                If ChildNode1.ChildNodes.Count > 3 Then spr80GD_Sheet1.RowCount = ChildNode1.ChildNodes.Count
                                For chlindex3 = 0 To ChildNode1.ChildNodes.Count - 1
                                    Select Case ChildNode1.ChildNodes(chlindex3).Name.Replace(strVar, "")
                                        Case "DoneeWithPan"
                                            If ChildNode1.ChildNodes(chlindex3).HasChildNodes = True Then
                                                For eleIndex = 0 To ChildNode1.ChildNodes(chlindex3).ChildNodes.Count - 1
                                                    Ele = DirectCast(ChildNode1.ChildNodes(chlindex3).ChildNodes(eleIndex), XmlElement)
                                                    If Ele IsNot Nothing Then
                                                        Select Case Ele.Name.Replace(strVar, "")
                                                            Case "DoneeWithPanName"
                                                                spr80GD_Sheet1.Cells(chlindex3, 0).Text = Ele.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(chlindex3, 5).Text = Ele.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(chlindex3, 1).Text = IIf(Ele.ChildNodes(0) Is Nothing, 0, Ele.ChildNodes(0).InnerText)
                                                                spr80GD_Sheet1.Cells(chlindex3, 2).Text = IIf(Ele.ChildNodes(1) Is Nothing, 0, Ele.ChildNodes(1).InnerText)
                                                                spr80GD_Sheet1.Cells(chlindex3, 3).Text = IIf(Ele.ChildNodes(2) Is Nothing, "", DecodeState(Ele.ChildNodes(2).InnerText))
                                                                spr80GD_Sheet1.Cells(chlindex3, 4).Text = IIf(Ele.ChildNodes(3) Is Nothing, 0, Ele.ChildNodes(3).InnerText)
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(chlindex3, 6).Text = Ele.InnerText
                                                            Case "EligibleDonationAmt"
                                                                spr80GD_Sheet1.Cells(chlindex3, 7).Text = Ele.InnerText
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                        Case "TotEligibleDon50PercentApprReqd"
                                            txtElgAmtTotal80GD.Text = ChildNode1.ChildNodes(chlindex3).InnerText
                                        Case "TotDon50PercentApprReqd"
                                            txtTotal80GD.Text = ChildNode1.ChildNodes(chlindex3).InnerText
                                    End Select
                                Next
                            End If
                        ' These two overall totals are direct children of the root, so their whole
                        ' InnerText is copied into the text boxes.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = ChildNode1.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = ChildNode1.InnerText
                    End Select
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Values from the first list go to column 1 and values from the second list to column 2 of a
    ''' single grid. Each list's total element fills its own text box, and the grid's change handler
    ''' runs once at the end.
    ''' </summary>
    Private Sub ImportScheduleVIA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        Dim i As Integer = 0
        Dim ChildNode As XmlNode
        Dim ChildNode1 As XmlNode
        Dim nodeIndex As Integer
        Dim chlindex As Integer
        Dim chlindex1 As Integer

        ChildNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If ChildNode Is Nothing Then Exit Sub
        If ChildNode.HasChildNodes = True Then
            For nodeIndex = 0 To ChildNode.ChildNodes.Count - 1
                ChildNode1 = ChildNode.ChildNodes(nodeIndex)
                If ChildNode1 IsNot Nothing Then
                    Select Case ChildNode1.Name.Replace(strVar, "")
                        Case "UsrDeductUndChapVIA"
                            If ChildNode1.HasChildNodes = True Then
                                For chlindex = 0 To ChildNode1.ChildNodes.Count - 1
                                    ' Empty elements and the total element are skipped for the
                                    ' grid. Because plain And evaluates both tests, neither test
                                    ' short-circuits. The total element is recognised by its full
                                    ' prefixed name, so strVar must match the prefix as it appears
                                    ' in the document.
                                    If ChildNode1.ChildNodes(chlindex).InnerText <> "" And ChildNode1.ChildNodes(chlindex).Name <> strVar & "TotalChapVIADeductions" Then
                                        ' The sheet grows by one row whenever the child position
                                        ' reaches the current row count. For example, with 10
                                        ' rows, position 10 raises the count to 11 before the
                                        ' write.
                                        If chlindex >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' The row is the child's position, so a section lands on
                                        ' the same row in both columns only when both lists give
                                        ' sections in the same order. The label strips the literal
                                        ' "ITRForm:Section" regardless of strVar; for example,
                                        ' "ITRForm:Section80C" becomes "80C".
                                        sprDeduction_Sheet1.Cells(chlindex, 0).Text = ChildNode1.ChildNodes(chlindex).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(chlindex, 1).Text = ChildNode1.ChildNodes(chlindex).InnerText
                                    ElseIf ChildNode1.ChildNodes(chlindex).Name = strVar & "TotalChapVIADeductions" Then
                                        ' The first list's total is shown in its text box rather
                                        ' than the grid.
                                        txtTotalDeduction.Text = ChildNode1.ChildNodes(chlindex).InnerText
                                    End If
                                Next
                            End If
                        ' The second list is handled like the first: column 0 is rewritten with
                        ' the same label, and the value goes to column 2.
                        Case "DeductUndChapVIA"
                            If ChildNode1.HasChildNodes = True Then
                                For chlindex1 = 0 To ChildNode1.ChildNodes.Count - 1
                                    If ChildNode1.ChildNodes(chlindex1).InnerText <> "" And ChildNode1.ChildNodes(chlindex1).Name <> strVar & "TotalChapVIADeductions" Then
                                        If chlindex1 >= sprDeduction_Sheet1.RowCount Then sprDeduction_Sheet1.RowCount += 1
                                        ' If this list places a section at a different position
                                        ' than the first list, it overwrites that row's label
                                        ' while leaving the other column's value in place.
                                        sprDeduction_Sheet1.Cells(chlindex1, 0).Text = ChildNode1.ChildNodes(chlindex1).Name.Replace("ITRForm:Section", "")
                                        sprDeduction_Sheet1.Cells(chlindex1, 2).Text = ChildNode1.ChildNodes(chlindex1).InnerText
                                    ElseIf ChildNode1.ChildNodes(chlindex1).Name = strVar & "TotalChapVIADeductions" Then
                                        ' The second list's total fills the separate
                                        ' allowable-total text box.
                                        txtTotalDeductionAllowable.Text = ChildNode1.ChildNodes(chlindex1).InnerText
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
        ' The grid's change handler runs once, as though cell (0, 0) had been edited, so that any
        ' work it does on edits also runs after the cells were filled in code above. The sender
        ' passed is a new plain Object rather than the grid itself.
        sprDeduction_Change(New Object, New ChangeEventArgs(New SpreadView(sprDeduction), 0, 0))
    End Sub
#End Region
#End Region

End Class
