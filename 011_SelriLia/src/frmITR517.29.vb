' Copies the capital-gains schedule from the loaded XML document (XmlDoc, queried through nsmgr
' with the element prefix strVar) into this form's text boxes and spreadsheet grids. Each child of
' the ScheduleCG element is routed by its name: the short- and long-term sections go to their own
' import routines, and the others are read by child position into fixed cells. Child names are
' compared after the prefix is stripped, so the same code reads prefixed or unprefixed element
' names. Nothing is returned; the result is the filled controls.
Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Walks the children of the first ScheduleCG element in document order. XmlDoc, nsmgr and
    ''' strVar must already be set before the call, because the XPath query and every name
    ''' comparison depend on them.
    ''' </summary>
    Private Sub ImportScheduleCGFor23()
        ' With this in place, any failing statement is skipped and the next one runs. A child that
        ' is missing by index, or a date text that CDate cannot parse, leaves only that cell or
        ' box unchanged, and the import goes on.
        On Error Resume Next

        Dim nodeScheduleCG As XmlNode
        Dim node As XmlNode
        Dim newvalue As XmlNode
        ' Counts the DeducClaimDtls rows written so far. It is used only to decide when the
        ' deduction grid needs one more row.
        Dim ccnt = 0

        ' The leading // matches a ScheduleCG element at any depth. SelectSingleNode returns the
        ' first match, so a second schedule in the document is ignored.
        nodeScheduleCG = XmlDoc.SelectSingleNode("//" + strVar + "ScheduleCG", nsmgr)

        ' When the schedule is absent, the method exits and every control keeps whatever it showed
        ' before.
        If nodeScheduleCG Is Nothing Then Exit Sub
        If nodeScheduleCG.HasChildNodes Then
            For k As Integer = 0 To nodeScheduleCG.ChildNodes.Count - 1
                node = nodeScheduleCG.ChildNodes(k)
                If node IsNot Nothing Then
                    ' Removing strVar turns a prefixed name back into its bare local name, so one
                    ' set of Case labels serves both forms. Any element name not listed falls
                    ' through and is ignored.
                    Select Case node.Name.Replace(strVar, "")
                        Case "ShortTermCapGain"
                            ' The two sub-sections are not passed this node, so those routines
                            ' must find their own data in XmlDoc.
                            ImportShortTermCapGainFor23()
                        Case "LongTermCapGain"
                            ImportLongTermCapGain23()
                        Case "IncChargeableHeadCapGain"
                            ' Val reads the leading number and stops at the first character it
                            ' cannot use. For example, "25000" gives 25000, and empty text gives
                            ' 0, which shows as "0".
                            txtTotalCG.Text = Val(node.InnerText)
                        Case "DeducClaimInfo"
                            If node.HasChildNodes Then
                                For i As Integer = 0 To node.ChildNodes.Count - 1
                                    newvalue = node.ChildNodes(i)
                                    If newvalue IsNot Nothing Then
                                        Select Case newvalue.Name.Replace(strVar, "")
                                            Case "DeducClaimDtls"
                                                ' The grid grows one row at a time, only when the
                                                ' count of detail rows reaches its current row
                                                ' count. For example, with a one-row grid and three
                                                ' detail elements, the count goes from 1 to 2 and
                                                ' then to 3.
                                                If ccnt >= sprCGDeduct_Sheet1.RowCount Then
                                                    sprCGDeduct_Sheet1.RowCount += 1
                                                End If
                                                ' The cell row is the element's position i among
                                                ' DeducClaimInfo's children, not ccnt. The grid rows
                                                ' therefore line up with child positions, and each
                                                ' detail element is read as exactly five children by
                                                ' position.
                                                sprCGDeduct_Sheet1.Cells(i, 0).Text = newvalue.ChildNodes(0).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 1).Text = newvalue.ChildNodes(1).InnerText
                                                sprCGDeduct_Sheet1.Cells(i, 2).Text = newvalue.ChildNodes(2).InnerText
                                                ' The fourth child is a date and is shown as
                                                ' dd/MM/yyyy. CDate parses it with the current
                                                ' culture settings. Empty text skips the assignment,
                                                ' so the cell keeps its earlier value.
                                                If newvalue.ChildNodes(3).InnerText <> "" Then sprCGDeduct_Sheet1.Cells(i, 3).Text = Format(CDate(newvalue.ChildNodes(3).InnerText), "dd/MM/yyyy")
                                                sprCGDeduct_Sheet1.Cells(i, 4).Text = newvalue.ChildNodes(4).InnerText
                                                ccnt += 1
                                            Case "TotDeductClaim"
                                                ' The total is copied as raw text without Val, so it
                                                ' appears exactly as written in the XML.
                                                txtTotalDeductClaim.Text = newvalue.InnerText
                                            Case "DeductPAN"
                                                ' The PAN is taken from the first child's text. An
                                                ' element with no children clears the box instead of
                                                ' keeping an old value.
                                                If newvalue.HasChildNodes Then
                                                    txtDeductPAN.Text = newvalue.ChildNodes(0).InnerText
                                                Else
                                                    txtDeductPAN.Text = ""
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each loss element below fills one fixed row, 0 to 7, of the set-off
                        ' grid. Reading starts at child index 1, so the first child of each
                        ' element is never loaded.
                        Case "CurrYrLosses"
                            If node.HasChildNodes Then
                                For i As Integer = 0 To node.ChildNodes.Count - 1
                                    newvalue = node.ChildNodes(i)
                                    If newvalue IsNot Nothing Then
                                        Select Case newvalue.Name.Replace(strVar, "")
                                            Case "InLossSetOff"
                                                ' Each cell gets a Double turned back into text. For
                                                ' example, "1,200" stops at the comma and gives 1,
                                                ' and a missing child raises an error that leaves
                                                ' the cell unchanged.
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = Val(newvalue.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = Val(newvalue.ChildNodes(5).InnerText)
                                            ' Each rate row fills its own set of columns, here 2,
                                            ' 4, 5 and 8. Column 3 is the one left out for this
                                            ' row, while the next two rows leave out columns 4 and
                                            ' 3 instead. The gaps follow the element, not a shared
                                            ' layout.
                                            Case "InStcg15Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = Val(newvalue.ChildNodes(4).InnerText)
                                            Case "InStcg30Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = Val(newvalue.ChildNodes(4).InnerText)
                                            Case "InStcgAppRate"
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = Val(newvalue.ChildNodes(4).InnerText)
                                            ' The long-term rows read six values (children 1 to
                                            ' 6), while the short-term rows read four. This row
                                            ' skips column 6, and the 20 percent row below skips
                                            ' column 7.
                                            Case "InLtcg10Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = Val(newvalue.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = Val(newvalue.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = Val(newvalue.ChildNodes(6).InnerText)
                                            Case "InLtcg20Per"
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = Val(newvalue.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = Val(newvalue.ChildNodes(5).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = Val(newvalue.ChildNodes(6).InnerText)
                                            ' The total and remaining rows fill columns 3 to 7
                                            ' only, leaving column 2 and column 8 untouched.
                                            Case "TotLossSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = Val(newvalue.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = Val(newvalue.ChildNodes(5).InnerText)
                                            Case "LossRemainSetOff"
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = Val(newvalue.ChildNodes(1).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = Val(newvalue.ChildNodes(2).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = Val(newvalue.ChildNodes(3).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = Val(newvalue.ChildNodes(4).InnerText)
                                                sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = Val(newvalue.ChildNodes(5).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                        ' Each accrual element below fills one fixed row, 0 to 4, of the
                        ' current-year grid. The order of the elements in the XML does not change
                        ' which row they land in.
                        Case "AccruOrRecOfCG"
                            If node.HasChildNodes Then
                                For i As Integer = 0 To node.ChildNodes.Count - 1
                                    newvalue = node.ChildNodes(i)
                                    If newvalue IsNot Nothing Then
                                        Select Case newvalue.Name.Replace(strVar, "")
                                            Case "ShortTermUnder15Per"
                                                ' Here the values sit one level deeper: the five
                                                ' children of the element's first child fill columns
                                                ' 1 to 5 in order. Any further children of the
                                                ' element are not read.
                                                sprSetOffCY_Sheet1.Cells(0, 1).Text = Val(newvalue.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 2).Text = Val(newvalue.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 3).Text = Val(newvalue.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 4).Text = Val(newvalue.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprSetOffCY_Sheet1.Cells(0, 5).Text = Val(newvalue.ChildNodes(0).ChildNodes(4).InnerText)
                                            Case "ShortTermUnder30Per"
                                                sprSetOffCY_Sheet1.Cells(1, 1).Text = Val(newvalue.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 2).Text = Val(newvalue.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 3).Text = Val(newvalue.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 4).Text = Val(newvalue.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprSetOffCY_Sheet1.Cells(1, 5).Text = Val(newvalue.ChildNodes(0).ChildNodes(4).InnerText)
                                            Case "ShortTermUnderAppRate"
                                                sprSetOffCY_Sheet1.Cells(2, 1).Text = Val(newvalue.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 2).Text = Val(newvalue.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 3).Text = Val(newvalue.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 4).Text = Val(newvalue.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprSetOffCY_Sheet1.Cells(2, 5).Text = Val(newvalue.ChildNodes(0).ChildNodes(4).InnerText)
                                            Case "LongTermUnder10Per"
                                                sprSetOffCY_Sheet1.Cells(3, 1).Text = Val(newvalue.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 2).Text = Val(newvalue.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 3).Text = Val(newvalue.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 4).Text = Val(newvalue.ChildNodes(0).ChildNodes(3).InnerText)
                                                sprSetOffCY_Sheet1.Cells(3, 5).Text = Val(newvalue.ChildNodes(0).ChildNodes(4).InnerText)
                                            Case "LongTermUnder20Per"
                                                sprSetOffCY_Sheet1.Cells(4, 1).Text = Val(newvalue.ChildNodes(0).ChildNodes(0).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 2).Text = Val(newvalue.ChildNodes(0).ChildNodes(1).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 3).Text = Val(newvalue.ChildNodes(0).ChildNodes(2).InnerText)
                                                sprSetOffCY_Sheet1.Cells(4, 4).Text = Val(newvalue.ChildNodes(0).ChildNodes(3).InnerText)
                                                ' A missing inner child makes its Val call fail. The
                                                ' error handler then skips just that assignment, so
                                                ' the cell keeps its earlier content while the rest
                                                ' of the row still loads.
                                                sprSetOffCY_Sheet1.Cells(4, 5).Text = Val(newvalue.ChildNodes(0).ChildNodes(4).InnerText)
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
