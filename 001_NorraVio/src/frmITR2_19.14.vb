' Reads one schedule element from an XML return and loads its contents into this form's grids and
' text boxes, then recalculates the capital-gains total. ImportScheduleCGFor23 finds the schedule
' root, walks its direct children, and routes each one by its name after the namespace prefix is
' removed. Short-term and long-term gain blocks go to their own import routines. Deduction claims
' become rows in one grid per claim type. Current-year loss and accrual blocks are copied cell by
' cell into fixed positions in two set-off grids. The form's grids must already have their fixed
' rows and columns before this runs, because most writes use hard-coded cell positions.
Partial Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Loads the schedule found under RootNodeName into the form. strVar is the namespace prefix
    ''' the document uses on element names, such as "ns:". It is joined to RootNodeName for the
    ''' XPath lookup and stripped from each child's Name before matching. XmlDoc and nsmgr are ByRef
    ''' but are only read and passed on, never reassigned. If the root is missing, nothing on the
    ''' form changes and CalculateTotalCG is not called.
    ''' </summary>
    Private Sub ImportScheduleCGFor23(ByRef XmlDoc As Xml.XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        Dim parentNode As Xml.XmlNode
        Dim childNode As Xml.XmlNode
        ' Each deduction grid has its own row cursor, so claims of different types fill their
        ' grids from row 0 on their own. A cursor is the row the next claim element of that type
        ' will be written to.
        Dim IndexCntr54 As Integer
        Dim IndexCntr54B As Integer
        Dim IndexCntr115F As Integer
        Dim IndexCntr54F As Integer
        Dim IndexCntr54EC As Integer
        Dim IndexCntr54GB As Integer
        ' The search starts with "//", so the first matching element anywhere in the document is
        ' used, however deep it sits. nsmgr must map the prefix inside strVar, or SelectSingleNode
        ' will not resolve the path.
        parentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' An absent schedule is a normal case for a return without capital gains. The routine
        ' leaves the form untouched and skips the final total calculation.
        If parentNode Is Nothing Then Exit Sub
        ' The cursors start at zero on every call, so a second import writes over the existing
        ' grid rows from the top. It does not append below the rows already there.
        IndexCntr54 = 0
        IndexCntr54B = 0
        IndexCntr115F = 0
        IndexCntr54F = 0
        IndexCntr54EC = 0
        IndexCntr54GB = 0
        If (parentNode.HasChildNodes) Then
            ' Children are visited in document order. A root with no children skips the loop
            ' entirely but still reaches CalculateTotalCG at the end.
            For ICntr = 0 To parentNode.ChildNodes.Count - 1
                childNode = parentNode.ChildNodes.Item(ICntr)
                If (childNode Is Nothing) Then
                Else
                    ' Removing strVar turns a prefixed name such as "ns:TotScheduleCGFor23" into
                    ' the bare local name the Case labels use. Child names that match no Case are
                    ' skipped without error.
                    Select Case (childNode.Name.Replace(strVar, ""))
                        Case "ShortTermCapGainFor23"
                            ' Only the document, the prefix and the element name are passed on,
                            ' not childNode itself. ImportSTCGFor23 receives what it needs to
                            ' locate its own data.
                            ImportSTCGFor23(XmlDoc, strVar, "ShortTermCapGainFor23", nsmgr)

                        Case "LongTermCapGain23"
                            ' Same hand-off pattern as the short-term block. ImportLTCG23 gets the
                            ' document, the prefix and the element name rather than the node.
                            ImportLTCG23(XmlDoc, strVar, "LongTermCapGain23", nsmgr)

                        Case "TotScheduleCGFor23"
                            ' The total is copied as raw text, including any empty string.
                            ' CalculateTotalCG, which runs at the end, works with whatever this
                            ' box holds.
                            txtTotalCG.Text = childNode.InnerText

                        Case "DeducClaimInfo"
                            ' DeducClaimInfo holds a mix of claim detail elements and one total.
                            ' Each detail element of a given type becomes one row in that type's
                            ' grid.
                            If (childNode.HasChildNodes) Then
                                Dim subChildNode As Xml.XmlNode
                                For subICntr = 0 To childNode.ChildNodes.Count - 1

                                    subChildNode = childNode.ChildNodes.Item(subICntr)
                                    If (subChildNode Is Nothing) Then
                                    Else
                                        Select Case (subChildNode.Name.Replace(strVar, ""))

                                            ' One DeducClaimDtlsUs54 element fills one row of
                                            ' sprCGDeduction54 at IndexCntr54. Its child fields
                                            ' are matched by name, so their order in the XML does
                                            ' not matter.
                                            Case "DeducClaimDtlsUs54"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    ' The grid grows on demand. For example, with
                                                    ' RowCount 1 and IndexCntr54 at 1 for the second
                                                    ' claim, 1 > 0 is true, so RowCount becomes 2 before
                                                    ' any cell in row 1 is written. The check repeats
                                                    ' for every field, but it only adds a row the first
                                                    ' time.
                                                    If IndexCntr54 > sprCGDeduction54_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction54_Sheet1.RowCount = sprCGDeduction54_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            ' IsDate guards the conversion. Text that is not a
                                                            ' date leaves cell 0 unchanged rather than raising
                                                            ' an error. A valid date such as 2023-05-14 is shown
                                                            ' as 14/05/2023.
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54_Sheet1.Cells(IndexCntr54, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewResHouse"
                                                            sprCGDeduction54_Sheet1.Cells(IndexCntr54, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofPurchase"
                                                            ' Here CDate is called without the IsDate check, so
                                                            ' this field must hold text VB can parse as a date.
                                                            ' Otherwise the conversion raises an exception and
                                                            ' the import stops partway.
                                                            sprCGDeduction54_Sheet1.Cells(IndexCntr54, 2).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54_Sheet1.Cells(IndexCntr54, 3).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54_Sheet1.Cells(IndexCntr54, 4).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                ' The grid's Change handler runs with Nothing for
                                                ' both sender and event args after each row is
                                                ' filled. The handler therefore must not depend on
                                                ' those arguments, since it is also the path that
                                                ' reacts to user edits.
                                                sprCGDeduction54_Change(Nothing, Nothing)
                                                ' The cursor moves only after the whole element is
                                                ' read. All fields of one claim therefore land in
                                                ' the same row.
                                                IndexCntr54 = IndexCntr54 + 1

                                            ' Same row-per-element pattern as the 54 block, using
                                            ' the 54B grid and cursor. Column 1 takes
                                            ' CostofNewAgriLand in place of CostofNewResHouse.
                                            Case "DeducClaimDtlsUs54B"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    If IndexCntr54B > sprCGDeduction54B_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction54B_Sheet1.RowCount = sprCGDeduction54B_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            ' Both dates in this block go through CDate with no
                                                            ' IsDate test. Each must therefore parse as a date
                                                            ' or the import raises an exception.
                                                            sprCGDeduction54B_Sheet1.Cells(IndexCntr54B, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewAgriLand"
                                                            sprCGDeduction54B_Sheet1.Cells(IndexCntr54B, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54B_Sheet1.Cells(IndexCntr54B, 2).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54B_Sheet1.Cells(IndexCntr54B, 3).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54B_Sheet1.Cells(IndexCntr54B, 4).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                sprCGDeduction54B_Change(Nothing, Nothing)
                                                IndexCntr54B = IndexCntr54B + 1

                                            ' This block writes four columns instead of five.
                                            ' Transfer date, amount invested, investment date and
                                            ' amount deducted go to columns 0 to 3. Both dates are
                                            ' guarded by IsDate.
                                            Case "DeducClaimDtlsUs54EC"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    If IndexCntr54EC > sprCGDeduction54EC_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction54EC_Sheet1.RowCount = sprCGDeduction54EC_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54EC_Sheet1.Cells(IndexCntr54EC, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtInvested"
                                                            sprCGDeduction54EC_Sheet1.Cells(IndexCntr54EC, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofInvestment"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54EC_Sheet1.Cells(IndexCntr54EC, 2).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54EC_Sheet1.Cells(IndexCntr54EC, 3).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                sprCGDeduction54EC_Change(Nothing, Nothing)
                                                IndexCntr54EC = IndexCntr54EC + 1

                                            ' The 54F grid uses the same five-column layout as the
                                            ' 54 grid. Its dates are converted with CDate without
                                            ' an IsDate check.
                                            Case "DeducClaimDtlsUs54F"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    If IndexCntr54F > sprCGDeduction54F_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction54F_Sheet1.RowCount = sprCGDeduction54F_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            sprCGDeduction54F_Sheet1.Cells(IndexCntr54F, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewResHouse"
                                                            sprCGDeduction54F_Sheet1.Cells(IndexCntr54F, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofPurchase"
                                                            sprCGDeduction54F_Sheet1.Cells(IndexCntr54F, 2).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54F_Sheet1.Cells(IndexCntr54F, 3).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54F_Sheet1.Cells(IndexCntr54F, 4).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                ' In this block the cursor moves before the Change
                                                ' handler runs, the reverse of the 54, 54B and 54EC
                                                ' blocks. The rows it fills are the same either way.
                                                IndexCntr54F = IndexCntr54F + 1
                                                sprCGDeduction54F_Change(Nothing, Nothing)

                                            ' The 54GB grid holds eight columns, 0 to 7, per
                                            ' claim. The three dates go to columns 0, 3 and 5 and
                                            ' are each guarded by IsDate. The PAN and amounts are
                                            ' copied as raw text.
                                            Case "DeducClaimDtlsUs54GB"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    If IndexCntr54GB > sprCGDeduction54GB_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction54GB_Sheet1.RowCount = sprCGDeduction54GB_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "EligibleCompPAN"
                                                            ' The company PAN is copied as text with no
                                                            ' formatting or checks.
                                                            sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "AmtUtlzdEqShares"
                                                            sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 2).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofSubscription"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 3).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "CostofNewPlantMach"
                                                            sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 4).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofPurchase"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 5).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeposited"
                                                            sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 6).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "AmtDeducted"
                                                            sprCGDeduction54GB_Sheet1.Cells(IndexCntr54GB, 7).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                ' As in the other blocks, the grid's Change handler
                                                ' is invoked with Nothing arguments once the
                                                ' element's fields are written.
                                                sprCGDeduction54GB_Change(Nothing, Nothing)

                                            ' Same four-column layout as the 54EC grid, written at
                                            ' row IndexCntr115F of sprCGDeduction115F. Both dates
                                            ' are guarded by IsDate.
                                            Case "DeducClaimDtlsUs115F"

                                                For ICnt = 0 To subChildNode.ChildNodes.Count - 1
                                                    If IndexCntr115F > sprCGDeduction115F_Sheet1.RowCount - 1 Then
                                                        sprCGDeduction115F_Sheet1.RowCount = sprCGDeduction115F_Sheet1.RowCount + 1
                                                    End If
                                                    Select Case (subChildNode.ChildNodes.Item(ICnt).Name.Replace(strVar, ""))

                                                        Case "DateofTransfer"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction115F_Sheet1.Cells(IndexCntr115F, 0).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtInvested"
                                                            sprCGDeduction115F_Sheet1.Cells(IndexCntr115F, 1).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                        Case "DateofInvestment"
                                                            If IsDate(subChildNode.ChildNodes.Item(ICnt).InnerText) Then sprCGDeduction115F_Sheet1.Cells(IndexCntr115F, 2).Text = Format(CDate(subChildNode.ChildNodes.Item(ICnt).InnerText), "dd/MM/yyyy")
                                                        Case "AmtDeducted"
                                                            sprCGDeduction115F_Sheet1.Cells(IndexCntr115F, 3).Text = subChildNode.ChildNodes.Item(ICnt).InnerText
                                                    End Select
                                                Next
                                                sprCGDeduction115F_Change(Nothing, Nothing)

                                            Case "TotDeductClaim"
                                                ' Val reads the leading number in the text, for
                                                ' example "1500" gives 1500 and "abc" gives 0. A
                                                ' total of zero, a negative total or non-numeric
                                                ' text therefore leaves txtTotalDeductClaim as it
                                                ' was.
                                                If (Val(subChildNode.InnerText) > 0) Then txtTotalDeductClaim.Text = subChildNode.InnerText

                                        End Select
                                    End If
                                Next
                            End If

                        Case "CurrYrLosses"
                            ' Each CurrYrLosses child maps to one fixed row of sprCGSetOffLOsses,
                            ' from row 0 for InLossSetOff to row 9 for LossRemainSetOff. Its
                            ' fields are read by position, not by name.
                            If (childNode.HasChildNodes) Then
                                Dim subChildNode As Xml.XmlNode
                                For subICntr = 0 To childNode.ChildNodes.Count - 1
                                    subChildNode = childNode.ChildNodes.Item(subICntr)
                                    If (subChildNode Is Nothing) Then
                                    Else
                                        Select Case (subChildNode.Name.Replace(strVar, ""))
                                            ' ChildNodes(0) of each loss element is never read
                                            ' here, and the values start from ChildNodes(1). The
                                            ' element must have at least eight children.
                                            ' XmlNodeList returns Nothing for an index past the
                                            ' end, and reading InnerText from that throws.
                                            Case "InLossSetOff"
                                                With sprCGSetOffLOsses_Sheet1
                                                    ' Children 1 to 7 fill columns 3 to 9 of row 0, one
                                                    ' to one. For example, ChildNodes(4) goes to column
                                                    ' 6.
                                                    .Cells(0, 3).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(0, 4).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(0, 5).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(0, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(0, 7).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(0, 8).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(0, 9).Text = subChildNode.ChildNodes(7).InnerText
                                                End With
                                            Case "InStcg15Per"
                                                ' Unlike its neighbours, this row is guarded by
                                                ' HasChildNodes, so an empty InStcg15Per leaves row
                                                ' 1 unchanged. A non-empty one still needs at least
                                                ' six children.
                                                If subChildNode.HasChildNodes Then
                                                    With sprCGSetOffLOsses_Sheet1
                                                        ' Row 1 writes columns 2, 4, 5, 6 and 10 and skips
                                                        ' column 3. Across rows 1 to 4, the skipped column
                                                        ' moves right by one per row: 3, then 4, 5, 6.
                                                        ' Column 10 always takes the fifth child.
                                                        .Cells(1, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                        .Cells(1, 4).Text = subChildNode.ChildNodes(2).InnerText
                                                        .Cells(1, 5).Text = subChildNode.ChildNodes(3).InnerText
                                                        .Cells(1, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                        .Cells(1, 10).Text = subChildNode.ChildNodes(5).InnerText
                                                    End With
                                                End If
                                            Case "InStcg30Per"
                                                If subChildNode.HasChildNodes Then
                                                    With sprCGSetOffLOsses_Sheet1
                                                        ' Row 2 skips column 4. Children 1 to 5 go to
                                                        ' columns 2, 3, 5, 6 and 10. Like row 1, it is
                                                        ' written only when the element has children.
                                                        .Cells(2, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                        .Cells(2, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                        .Cells(2, 5).Text = subChildNode.ChildNodes(3).InnerText
                                                        .Cells(2, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                        .Cells(2, 10).Text = subChildNode.ChildNodes(5).InnerText
                                                    End With
                                                End If
                                            ' No HasChildNodes guard here, so InStcgAppRate must
                                            ' carry at least six children. Row 3 skips column 5.
                                            Case "InStcgAppRate"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(3, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(3, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(3, 4).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(3, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(3, 10).Text = subChildNode.ChildNodes(5).InnerText
                                                End With
                                            ' Row 4 skips column 6. Children 1 to 5 go to columns
                                            ' 2, 3, 4, 5 and 10.
                                            Case "InStcgDTAARate"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(4, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(4, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(4, 4).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(4, 5).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(4, 10).Text = subChildNode.ChildNodes(5).InnerText
                                                End With
                                            ' Row 5 takes seven values into columns 2 to 6, 8 and
                                            ' 10, skipping columns 7 and 9. The element must
                                            ' therefore have at least eight children.
                                            Case "InLtcg10Per"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(5, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(5, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(5, 4).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(5, 5).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(5, 6).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(5, 8).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(5, 10).Text = subChildNode.ChildNodes(7).InnerText
                                                End With
                                            ' Row 6 fills columns 2 to 7 and 10, leaving 8 and 9
                                            ' unwritten. This needs child indexes 1 to 7.
                                            Case "InLtcg20Per"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(6, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(6, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(6, 4).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(6, 5).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(6, 6).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(6, 7).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(6, 10).Text = subChildNode.ChildNodes(7).InnerText
                                                End With
                                            ' Row 7 is the only loss row that reads up to
                                            ' ChildNodes(8). It needs nine children to fill
                                            ' columns 2 to 8 and 10, and column 9 stays unwritten.
                                            Case "InLtcgDTAARate"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(7, 2).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(7, 3).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(7, 4).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(7, 5).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(7, 6).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(7, 7).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(7, 8).Text = subChildNode.ChildNodes(7).InnerText
                                                    .Cells(7, 10).Text = subChildNode.ChildNodes(8).InnerText
                                                End With
                                            ' The total row uses the same column span as row 0:
                                            ' children 1 to 7 go to columns 3 to 9 of row 8.
                                            Case "TotLossSetOff"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(8, 3).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(8, 4).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(8, 5).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(8, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(8, 7).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(8, 8).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(8, 9).Text = subChildNode.ChildNodes(7).InnerText
                                                End With
                                            ' The remaining-loss row mirrors the total row.
                                            ' Children 1 to 7 fill columns 3 to 9 of row 9.
                                            Case "LossRemainSetOff"
                                                With sprCGSetOffLOsses_Sheet1
                                                    .Cells(9, 3).Text = subChildNode.ChildNodes(1).InnerText
                                                    .Cells(9, 4).Text = subChildNode.ChildNodes(2).InnerText
                                                    .Cells(9, 5).Text = subChildNode.ChildNodes(3).InnerText
                                                    .Cells(9, 6).Text = subChildNode.ChildNodes(4).InnerText
                                                    .Cells(9, 7).Text = subChildNode.ChildNodes(5).InnerText
                                                    .Cells(9, 8).Text = subChildNode.ChildNodes(6).InnerText
                                                    .Cells(9, 9).Text = subChildNode.ChildNodes(7).InnerText
                                                End With
                                        End Select
                                    End If
                                Next
                            End If

                        ' Each AccruOrRecOfCG child fills one row of sprSetOffCY, from row 0 for
                        ' ShortTermUnder15Per to row 6 for LongTermUnderDTAARate. Element names
                        ' that match no Case are ignored.
                        Case "AccruOrRecOfCG"

                            If (childNode.HasChildNodes) Then
                                Dim subChildNode As Xml.XmlNode
                                For subICntr = 0 To childNode.ChildNodes.Count - 1
                                    subChildNode = childNode.ChildNodes.Item(subICntr)
                                    If (subChildNode Is Nothing) Then
                                    Else
                                        Select Case (subChildNode.Name.Replace(strVar, ""))
                                            Case "ShortTermUnder15Per"
                                                ' The values sit one level deeper than in the loss
                                                ' block. Only the first child of each element is
                                                ' used, and its children 0 to 4 go to columns 1 to
                                                ' 5. For example, ChildNodes(0).ChildNodes(2) lands
                                                ' in column 3. That first child must have at least
                                                ' five children or the InnerText read throws.
                                                sprSetOffCY_Sheet1.Cells(0, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(0, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText

                                            Case "ShortTermUnder30Per"
                                                ' Same layout as row 0: the first child's five
                                                ' values fill columns 1 to 5 of row 1.
                                                sprSetOffCY_Sheet1.Cells(1, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(1, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "ShortTermUnderAppRate"
                                                ' Row 2 follows the same mapping of grandchildren 0
                                                ' to 4 to columns 1 to 5.
                                                sprSetOffCY_Sheet1.Cells(2, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(2, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "ShortTermUnderDTAARate"
                                                ' Row 3 uses the same five-value mapping from the
                                                ' first child of ShortTermUnderDTAARate.
                                                sprSetOffCY_Sheet1.Cells(3, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(3, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "LongTermUnder10Per"
                                                ' The long-term rows continue the sequence. Row 4
                                                ' takes the first child's values 0 to 4 into columns
                                                ' 1 to 5.
                                                sprSetOffCY_Sheet1.Cells(4, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(4, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "LongTermUnder20Per"
                                                ' Row 5 is filled the same way from
                                                ' LongTermUnder20Per.
                                                sprSetOffCY_Sheet1.Cells(5, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(5, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(5, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(5, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(5, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText
                                            Case "LongTermUnderDTAARate"
                                                ' Row 6 is the last row this routine writes in
                                                ' sprSetOffCY. It uses the same five-column mapping.
                                                sprSetOffCY_Sheet1.Cells(6, 1).Text = subChildNode.ChildNodes(0).ChildNodes(0).InnerText
                                                sprSetOffCY_Sheet1.Cells(6, 2).Text = subChildNode.ChildNodes(0).ChildNodes(1).InnerText
                                                sprSetOffCY_Sheet1.Cells(6, 3).Text = subChildNode.ChildNodes(0).ChildNodes(2).InnerText
                                                sprSetOffCY_Sheet1.Cells(6, 4).Text = subChildNode.ChildNodes(0).ChildNodes(3).InnerText
                                                sprSetOffCY_Sheet1.Cells(6, 5).Text = subChildNode.ChildNodes(0).ChildNodes(4).InnerText


                                        End Select
                                    End If
                                Next
                            End If


                    End Select
                End If
            Next
        End If

        ' The total is recalculated once, after every grid and text box has been filled. This way
        ' it sees the whole imported schedule. It runs whenever the root was found, even if the
        ' root had no children.
        Call CalculateTotalCG()
    End Sub


End Class
