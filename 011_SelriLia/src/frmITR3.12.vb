' Fills the form's schedule grids and text boxes from a loaded XML return document. Each import
' routine finds one section with an XPath built from a prefix string and the section name,
' resolved through the supplied namespace manager. It then walks that section's children, strips
' the prefix from each child's name and dispatches on the bare name, writing InnerText into fixed
' cells. Schedule 5A maps named leaves into a fixed grid layout. The capital gains routine fills
' totals, a growing deduction grid and two set-off grids, hands its short- and long-term sections
' to separate routines, and reads the form's strAY value to choose one grid layout.
Imports System.Xml
Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Set during the capital gains import to the text of the first child of the DeductPAN element,
    ''' or to an empty string when that element has no children.
    ''' </summary>
    Friend WithEvents txtDeductPAN As System.Windows.Forms.TextBox
    ''' <summary>
    ''' Set during the capital gains import to the InnerText of the TotDeductClaim element found
    ''' inside DeducClaimInfo.
    ''' </summary>
    Friend WithEvents txtTotalDeductClaim As System.Windows.Forms.TextBox

#Region "IMPORT XML"


#Region "Import Schedule 5A 2014"
    ''' <summary>
    ''' Copies the section named RootNodeName into the Schedule 5A grid. Children are matched by
    ''' bare name, so their order in the XML does not matter, unknown names are skipped and a
    ''' repeated name overwrites the earlier value. Spouse name and PAN go to column 2 of rows 0 and
    ''' 1. Each income head fills columns 2 to 5 of its own row, rows 3 through 7, and row 2 is not
    ''' written here.
    ''' </summary>
    Private Sub ImportSchedule5A2014(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)

        ' The leading // searches the whole document and keeps only the first match. Any prefix
        ' inside strVar has to be declared in nsmgr, because XPath evaluation throws on an
        ' undeclared prefix rather than returning Nothing.
        Dim TopNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A missing section leaves every control as it was, cboSch5A included.
        If TopNode Is Nothing Then Exit Sub
        If TopNode.HasChildNodes = True Then
            ' The combo box is switched to Yes only when the section has content; an empty element
            ' leaves its earlier choice in place.
            cboSch5A.Text = "Yes"
            Dim ChildNode As XmlNode
            For index = 0 To TopNode.ChildNodes.Count - 1
                ChildNode = TopNode.ChildNodes(index)
                If ChildNode IsNot Nothing Then
                    ' Replace removes every occurrence of strVar, not just a leading one. With a
                    ' prefix string of "p:", the child "p:NameOfSpouse" becomes "NameOfSpouse" and
                    ' matches the case below. If the document writes a different prefix than
                    ' strVar, no case matches and the child is silently ignored.
                    Dim childname As String = ChildNode.Name.Replace(strVar, "")
                    Select Case childname
                        Case "NameOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(0, 2).Text = ChildNode.InnerText
                        Case "PANOfSpouse"
                            sprITR2Sch5A_Sheet1.Cells(1, 2).Text = ChildNode.InnerText
                        ' Every head uses the same column layout, matched by name: IncRecvdUndHead
                        ' to column 2, AmtApprndOfSpouse to 3, AmtTDSDeducted to 4 and
                        ' TDSApprndOfSpouse to 5. This head writes row 3.
                        Case "HPHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName1 As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName1
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(3, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(3, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(3, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same name-to-column layout as the head above, written to row 4.
                        Case "BusHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(4, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(4, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(4, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same name-to-column layout, written to row 5.
                        Case "CapGainHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(5, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(5, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(5, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Same name-to-column layout, written to row 6.
                        Case "OtherSourcesHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(6, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(6, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(6, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                        ' Row 7 receives the totals exactly as the XML gives them; nothing here
                        ' recomputes them from rows 3 to 6.
                        Case "TotalHeadIncome"
                            If ChildNode.HasChildNodes = True Then
                                For i As Integer = 0 To ChildNode.ChildNodes.Count - 1
                                    Dim SubChildNode As XmlNode
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If SubChildNode IsNot Nothing Then
                                        Dim sChilName2 As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sChilName2
                                            Case "IncRecvdUndHead"
                                                sprITR2Sch5A_Sheet1.Cells(7, 2).Text = SubChildNode.InnerText
                                            Case "AmtApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 3).Text = SubChildNode.InnerText
                                            Case "AmtTDSDeducted"
                                                sprITR2Sch5A_Sheet1.Cells(7, 4).Text = SubChildNode.InnerText
                                            Case "TDSApprndOfSpouse"
                                                sprITR2Sch5A_Sheet1.Cells(7, 5).Text = SubChildNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
#End Region
#Region "Import Schedule CG 23"
    ''' <summary>
    ''' Loads the section named RootNodeName into the capital gains controls. Short- and long-term
    ''' detail are delegated by passing the document, the prefix string, a section name and the
    ''' namespace manager, rather than the child node found here. The remaining children fill text
    ''' boxes and grids directly, mostly by child position rather than by name. The element order in
    ''' the XML therefore has to match the grid layout.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' As in the Schedule 5A import, only the first match in the document is used, and an
        ' absent or empty section ends the routine without touching any control.
        Dim TopNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If TopNode Is Nothing Then Exit Sub
        If TopNode.HasChildNodes = True Then
            Dim ChildNode As XmlNode
            For index = 0 To TopNode.ChildNodes.Count - 1
                ChildNode = TopNode.ChildNodes(index)
                If ChildNode IsNot Nothing Then
                    Dim childname As String = ChildNode.Name.Replace(strVar, "")
                    Select Case childname
                        Case "ShortTermCapGainFor23"
                            ' ChildNode itself is not passed on; the callee gets the document and
                            ' the section name instead. The call runs once for each child carrying
                            ' this name.
                            ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)
                        Case "LongTermCapGain23"
                            ' Same hand-off as above for the long-term section, again once per
                            ' matching child.
                            ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)

                        Case "TotScheduleCGFor23"
                            ' The total is taken as written in the XML and is not derived from the
                            ' grids.
                            txtTotalCG.Text = ChildNode.InnerText

                        ' DeducClaimInfo mixes repeated DeducClaimDtls entries with the
                        ' TotDeductClaim and DeductPAN leaves. i counts all of them, so each
                        ' detail entry is written to the grid row equal to its position among
                        ' these siblings.
                        Case "DeducClaimInfo"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sSubChild
                                            Case "DeducClaimDtls"
                                                ' With RowCount 2, a detail at position 0 finds 0 <
                                                ' 1 and grows the grid to 3. The next, at position
                                                ' 1, finds 1 < 2 and grows it to 4, so each further
                                                ' detail adds a row. With RowCount 1 the test 0 < 0
                                                ' is false and no row is added.
                                                If i < sprCGDeduct_Sheet1.RowCount - 1 Then
                                                    sprCGDeduct_Sheet1.RowCount += 1
                                                End If
                                                ' The five detail fields are read by position,
                                                ' children 0 to 4 into columns 0 to 4, so their
                                                ' element names are never checked.
                                                sprCGDeduct_Sheet1.Cells(i, 0).Text = SubChildNode.ChildNodes(0).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 1).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 2).Text = SubChildNode.ChildNodes(2).InnerText
                                                ' CDate parses the text under the current culture's
                                                ' rules, and Format rewrites it as day/month/year.
                                                ' Text that CDate cannot read raises an
                                                ' InvalidCastException, which ends this import.
                                                sprCGDeduct_Sheet1.Cells(i, 3).Text = Format(CDate(SubChildNode.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                sprCGDeduct_Sheet1.Cells(i, 4).Text = SubChildNode.ChildNodes(4).InnerText
                                            Case "TotDeductClaim"
                                                txtTotalDeductClaim.Text = SubChildNode.InnerText
                                            Case "DeductPAN"
                                                ' An empty DeductPAN element clears the box instead
                                                ' of keeping an earlier value.
                                                If SubChildNode.HasChildNodes = True Then
                                                    txtDeductPAN.Text = SubChildNode.ChildNodes(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next
                            End If

                        ' Each loss row below takes values from child positions starting at 1, and
                        ' position 0 is never read here. Each row fills a different set of
                        ' columns, so a change in element order or count in the XML shifts values
                        ' into other cells. Positions count every child node, so comment nodes, or
                        ' whitespace nodes kept on load, also move them.
                        Case "CurrYrLosses"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                        Select Case sSubChild
                                            ' Row 0 gets children 1 to 5 in columns 3 to 7.
                                            Case "InLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                            ' Rows 1 to 5 each leave one column unfilled: column 3
                                            ' for this row, then one step further right for each
                                            ' following row (4, 5, 6, 7). Every one of them writes
                                            ' column 8 last. Only this row and the next check
                                            ' HasChildNodes before reading, so an empty element is
                                            ' skipped here.
                                            Case "InStcg15Per"
                                                If SubChildNode.HasChildNodes = True Then
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                                End If
                                            Case "InStcg30Per"
                                                If SubChildNode.HasChildNodes = True Then
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                                End If
                                            ' No HasChildNodes check guards this row, so the
                                            ' element is expected to carry at least five children,
                                            ' positions 0 to 4.
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = SubChildNode.ChildNodes(4).InnerText
                                            ' The two long-term rows carry six values from
                                            ' children 1 to 6, skipping columns 6 and 7
                                            ' respectively.
                                            Case "InLtcg10Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = SubChildNode.ChildNodes(6).InnerText
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = SubChildNode.ChildNodes(5).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = SubChildNode.ChildNodes(6).InnerText
                                            ' Rows 6 and 7 mirror row 0's layout: children 1 to 5
                                            ' into columns 3 to 7.
                                            Case "TotLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = SubChildNode.ChildNodes(1).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = SubChildNode.ChildNodes(2).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = SubChildNode.ChildNodes(3).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = SubChildNode.ChildNodes(4).InnerText
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = SubChildNode.ChildNodes(5).InnerText
                                        End Select
                                    End If
                                Next
                            End If

                        ' Each category's values sit one level deeper, under its first child,
                        ' hence ChildNodes(0).ChildNodes(k). The grid and column count are chosen
                        ' from strAY for each child.
                        Case "AccruOrRecOfCG"
                            If ChildNode.HasChildNodes = True Then
                                Dim SubChildNode As XmlNode
                                For i = 0 To ChildNode.ChildNodes.Count - 1
                                    SubChildNode = ChildNode.ChildNodes(i)
                                    If Not SubChildNode Is Nothing Then
                                        ' strAY is compared as a String, character by character.
                                        ' "2018-19" and "2017-18" pick the five-column
                                        ' sprSetOffCY17 grid, while "2016-17" picks the
                                        ' four-column sprSetOffCY grid. This ordering holds only
                                        ' while every value keeps the same yyyy-yy shape.
                                        If strAY >= "2017-18" Then
                                            Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                            Select Case sSubChild
                                                Case "ShortTermUnder15Per"
                                                    ' Rows 0 to 4 hold the five categories in a fixed
                                                    ' order. Grandchildren 0 to 4 go to columns 1 to 5,
                                                    ' and column 0 is not written.
                                                    sprSetOffCY17_Sheet1.Cells(0, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(0, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY17_Sheet1.Cells(1, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(1, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY17_Sheet1.Cells(2, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(2, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY17_Sheet1.Cells(3, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(3, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY17_Sheet1.Cells(4, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                    sprSetOffCY17_Sheet1.Cells(4, 5).Text = SubChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            End Select
                                        Else
                                            ' The older layout reads only grandchildren 0 to 3
                                            ' into columns 1 to 4, so any fifth value in the XML
                                            ' is ignored.
                                            Dim sSubChild As String = SubChildNode.Name.Replace(strVar, "")
                                            Select Case sSubChild
                                                Case "ShortTermUnder15Per"
                                                    sprSetOffCY_Sheet1.Cells(0, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY_Sheet1.Cells(1, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY_Sheet1.Cells(2, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY_Sheet1.Cells(3, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY_Sheet1.Cells(4, 1).Text = SubChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 2).Text = SubChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 3).Text = SubChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 4).Text = SubChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                            End Select
                                        End If
                                    End If
                                Next
                            End If

                    End Select
                End If
            Next
        End If
    End Sub
#End Region

#End Region

End Class
