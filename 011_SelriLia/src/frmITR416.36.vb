' Loads one capital-gains schedule from an XML return document into this form's text boxes and
' spreadsheet grids. The routine finds the schedule's root element and walks its direct children,
' matching each by its element name after the namespace prefix is removed. Two of those children
' are handed to separate import routines along with the whole document. The remaining sections are
' copied straight into cells: a growing list of deduction claims, a fixed grid of current-year
' loss set-offs, and a fixed grid of gains accrued per period. Placement depends on where each
' element sits among its siblings, not on its name, so the XML's child order must match the layout
' the grids expect.
Imports System.Data.OleDb
Imports System.Math
Imports System.Xml
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Imports MySql.Data.MySqlClient


Partial Public Class frmITR416

    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is a namespace prefix placed in front of every element name both in the XPath lookup
    ''' and in the name comparisons, so it has to match the prefix registered in nsmgr. For example,
    ''' with prefix "p:" the lookup becomes "//p:" followed by RootNodeName.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' Any error, such as a missing child index or a date CDate cannot parse, skips only the
        ' failing statement and the import carries on. A malformed section therefore leaves some
        ' cells filled and others holding whatever they held before, without any message.
        On Error Resume Next

        Dim ChildNode As System.Xml.XmlNode
        Dim ICount As Integer
        Dim J As Integer
        Dim ScheduleNode As System.Xml.XmlNode

        ' The "//" axis finds the first matching element at any depth, so the schedule does not
        ' need to be at a fixed place in the document.
        ScheduleNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If there is no such schedule, nothing on the form is touched, and existing values
        ' remain.
        If ScheduleNode Is Nothing = True Then Exit Sub
        With ScheduleNode
            If .HasChildNodes = True Then
                For ICount = 0 To .ChildNodes.Count - 1
                    ChildNode = .ChildNodes(ICount)
                    If ChildNode Is Nothing = False Then

                        ' Replace removes the prefix wherever it appears in the name, leaving a
                        ' bare name to compare against the Case labels. Children whose names match
                        ' no label are ignored.
                        Select Case ChildNode.Name.Replace(strVar, "")
                            Case "ShortTermCapGainFor23"
                                ' These two sections are handled elsewhere. They receive the whole
                                ' document and the element name rather than this child node.
                                ImportShortTermCapGainFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)
                            Case "LongTermCapGain23"
                                ImportLongTermCapGain23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)
                            Case "TotScheduleCGFor23"
                                ' Totals are copied as raw text with no numeric parsing or
                                ' formatting.
                                txtTotalCG.Text = ChildNode.InnerText
                            Case "DeducClaimInfo"
                                If ChildNode.HasChildNodes = True Then
                                    ' J is the position among all children of DeducClaimInfo and
                                    ' also serves as the grid row. Detail rows line up with grid
                                    ' rows only while the DeducClaimDtls elements come before the
                                    ' total and PAN elements.
                                    For J = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim CGNode = ChildNode.ChildNodes(J)
                                        If CGNode Is Nothing = False Then

                                            Select Case CGNode.Name.Replace(strVar, "")
                                                Case "DeducClaimDtls"
                                                    ' The grid grows so that there is always a spare row
                                                    ' beyond the one being written. For example, with
                                                    ' RowCount 1 and J 0, the condition 0 >= 0 is true,
                                                    ' so RowCount becomes 2 before row 0 is filled. Rows
                                                    ' are only added, never removed, so rows left over
                                                    ' from an earlier import remain.
                                                    If J >= (sprCGDeduct_Sheet1.RowCount - 1) Then
                                                        sprCGDeduct_Sheet1.RowCount += 1
                                                    End If
                                                    ' Columns 0 to 4 come from the first five children
                                                    ' of the claim, taken by position.
                                                    sprCGDeduct_Sheet1.Cells(J, 0).Text = CGNode.ChildNodes(0).InnerText
                                                    sprCGDeduct_Sheet1.Cells(J, 1).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGDeduct_Sheet1.Cells(J, 2).Text = CGNode.ChildNodes(2).InnerText
                                                    ' The date goes through CDate and is shown as
                                                    ' day/month/year. When it is empty the cell is not
                                                    ' written, so any earlier text in that cell stays.
                                                    If CGNode.ChildNodes(3).InnerText <> "" Then sprCGDeduct_Sheet1.Cells(J, 3).Text = Format(CDate(CGNode.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                    sprCGDeduct_Sheet1.Cells(J, 4).Text = CGNode.ChildNodes(4).InnerText
                                                Case "TotDeductClaim"
                                                    txtTotalDeductClaim.Text = CGNode.InnerText
                                                Case "DeductPAN"
                                                    If CGNode.HasChildNodes = True Then
                                                        ' Only the first child's text is used as the PAN. An
                                                        ' element with no children clears the box instead.
                                                        txtDeductPAN.Text = CGNode.ChildNodes(0).InnerText
                                                    Else
                                                        txtDeductPAN.Text = ""
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If

                            Case "CurrYrLosses"
                                If ChildNode.HasChildNodes = True Then
                                    ' Each named element fills one fixed row of the set-off grid.
                                    ' Reading starts at child index 1, so the first child of every
                                    ' element is never copied.
                                    For J = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim CGNode = ChildNode.ChildNodes(J)
                                        If CGNode Is Nothing = False Then

                                            Select Case CGNode.Name.Replace(strVar, "")
                                                Case "InLossSetOff"
                                                    ' This row fills columns 3 to 7 from children 1 to
                                                    ' 5, leaving columns 2 and 8 untouched.
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = CGNode.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = CGNode.ChildNodes(5).InnerText
                                                Case "InStcg15Per"
                                                    ' The 15% short-term row skips column 3, so its four
                                                    ' values land in columns 2, 4, 5 and 8. The next
                                                    ' rows each skip a different column, so the pattern
                                                    ' of columns written differs from row to row.
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = CGNode.ChildNodes(4).InnerText
                                                Case "InStcg30Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = CGNode.ChildNodes(4).InnerText
                                                Case "InStcgAppRate"
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = CGNode.ChildNodes(4).InnerText
                                                ' The long-term rows read seven children (indices 1
                                                ' to 6) instead of five, because they write six
                                                ' cells.
                                                Case "InLtcg10Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = CGNode.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = CGNode.ChildNodes(5).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = CGNode.ChildNodes(6).InnerText
                                                Case "InLtcg20Per"
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = CGNode.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = CGNode.ChildNodes(5).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = CGNode.ChildNodes(6).InnerText
                                                ' The total row and the remaining-loss row both take
                                                ' children 1 to 5 into columns 3 to 7. Column 2 and
                                                ' column 8 stay unwritten.
                                                Case "TotLossSetOff"
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = CGNode.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = CGNode.ChildNodes(5).InnerText
                                                Case "LossRemainSetOff"
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = CGNode.ChildNodes(1).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = CGNode.ChildNodes(2).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = CGNode.ChildNodes(3).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = CGNode.ChildNodes(4).InnerText
                                                    sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = CGNode.ChildNodes(5).InnerText


                                            End Select
                                        End If
                                    Next
                                End If

                            Case "AccruOrRecOfCG"
                                If ChildNode.HasChildNodes = True Then
                                    ' In each period element the values sit one level deeper. The
                                    ' first child's first four children fill columns 1 to 4 of a
                                    ' row fixed by the element's name, and any further children of
                                    ' that first child are ignored.
                                    For J = 0 To ChildNode.ChildNodes.Count - 1
                                        Dim CGNode = ChildNode.ChildNodes(J)
                                        If CGNode Is Nothing = False Then

                                            Select Case CGNode.Name.Replace(strVar, "")
                                                Case "ShortTermUnder15Per"
                                                    ' If the first child has fewer than four children,
                                                    ' the error handler skips each cell it cannot read.
                                                    ' Those cells then keep their previous text.
                                                    sprSetOffCY_Sheet1.Cells(0, 1).Text = CGNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 2).Text = CGNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 3).Text = CGNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(0, 4).Text = CGNode.ChildNodes(0).ChildNodes(3).InnerText

                                                Case "ShortTermUnder30Per"
                                                    sprSetOffCY_Sheet1.Cells(1, 1).Text = CGNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 2).Text = CGNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 3).Text = CGNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(1, 4).Text = CGNode.ChildNodes(0).ChildNodes(3).InnerText

                                                Case "ShortTermUnderAppRate"
                                                    sprSetOffCY_Sheet1.Cells(2, 1).Text = CGNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 2).Text = CGNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 3).Text = CGNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(2, 4).Text = CGNode.ChildNodes(0).ChildNodes(3).InnerText

                                                ' Rows 3 and 4 hold the long-term categories and
                                                ' rows 0 to 2 the short-term ones. Column 0 is never
                                                ' written here.
                                                Case "LongTermUnder10Per"
                                                    sprSetOffCY_Sheet1.Cells(3, 1).Text = CGNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 2).Text = CGNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 3).Text = CGNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(3, 4).Text = CGNode.ChildNodes(0).ChildNodes(3).InnerText

                                                Case "LongTermUnder20Per"
                                                    sprSetOffCY_Sheet1.Cells(4, 1).Text = CGNode.ChildNodes(0).ChildNodes(0).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 2).Text = CGNode.ChildNodes(0).ChildNodes(1).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 3).Text = CGNode.ChildNodes(0).ChildNodes(2).InnerText
                                                    sprSetOffCY_Sheet1.Cells(4, 4).Text = CGNode.ChildNodes(0).ChildNodes(3).InnerText

                                            End Select
                                        End If
                                    Next
                                End If

                        End Select
                    End If
                Next
            End If
        End With

    End Sub
End Class
