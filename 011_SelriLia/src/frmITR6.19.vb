' Copies values from an imported XML return into this form's grids and text boxes.
' ImportScheduleCGFor6 finds the first ScheduleCG element by XPath through the supplied namespace
' manager. It then walks that element's direct children and matches each one by its name with the
' strVar text removed. Two child kinds are passed on to other import routines, one fills a text
' box, and the rest fill fixed cells of sprCGDeduct_Sheet1, sprCGSetOffLOsses_Sheet1 and
' sprSetOffCY_Sheet1. ImportCGDeduction uses the same name matching on a single node and writes
' two columns of one row of whichever sheet it is given. Both routines run under On Error Resume
' Next, so a failing statement is skipped and its target keeps its previous content.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills columns 0 and 1 of the given Row of the caller's sheet from the direct children of
    ''' RootNode. Children with any other name are ignored. If a name appears twice, the later child
    ''' overwrites the earlier one.
    ''' </summary>
    Private Sub ImportCGDeduction(ByRef spread As FarPoint.Win.Spread.SheetView, ByVal Row As Integer,
                       ByVal strVar As String, ByVal RootNode As XmlNode)
        ' Any runtime error skips only the failing statement and continues with the next one, so a
        ' bad node leaves its cell unchanged instead of stopping the import.
        On Error Resume Next
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes = True Then

            Dim SubChildNodes As XmlNode
            For Each SubChildNodes In RootNode.ChildNodes
                If SubChildNodes IsNot Nothing Then
                    With SubChildNodes
                        ' Removing strVar turns a prefixed name into the bare name used in the
                        ' Case labels; with strVar "p:", "p:ExemptionAmount" becomes
                        ' "ExemptionAmount". Replace removes every occurrence of strVar in the
                        ' name, not only a leading one.
                        Select Case .Name.Replace(strVar, "")
                            Case "ExemptionSecCode"
                                ' InnerText is copied as text with no numeric or date conversion,
                                ' unlike most cells filled by ImportScheduleCGFor6.
                                spread.Cells(Row, 0).Text = .InnerText
                            Case "ExemptionAmount"
                                spread.Cells(Row, 1).Text = .InnerText

                        End Select
                    End With
                End If
            Next
        End If
    End Sub
    ''' <summary>
    ''' Entry point for the ScheduleCG section. RootNodeName is not read here. XmlDoc and nsmgr are
    ''' passed unchanged to the short- and long-term import routines, so those routines receive the
    ''' whole document rather than the current child node.
    ''' </summary>
    Private Sub ImportScheduleCGFor6(ByRef XmlDoc As XmlDocument, ByVal strVar As String,
                         ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        On Error Resume Next
        Dim oNode As XmlNode
        Dim SubNodes As XmlNode
        Dim SubChildNodes As XmlNode
        Dim StrXPath As String
        Dim intRow As Integer

        ' The "//" axis searches the whole document at any depth, and SelectSingleNode returns the
        ' first match in document order; with strVar "p:" the path is "//p:ScheduleCG". If the
        ' prefix is not registered in nsmgr, the query raises an error. Resume Next then skips the
        ' assignment, so oNode stays Nothing and the method exits.
        StrXPath = "//" & strVar & "ScheduleCG"
        oNode = XmlDoc.SelectSingleNode(StrXPath, nsmgr)


        ' A missing section leaves every control untouched; nothing is cleared before the import.
        If oNode Is Nothing Then Exit Sub

        If oNode.HasChildNodes = True Then

            ' Children are processed in document order. A repeated element runs its branch again,
            ' and the later occurrence overwrites the earlier one's cells.
            For Each SubNodes In oNode.ChildNodes
                If SubNodes IsNot Nothing Then
                    With SubNodes
                        Select Case .Name.Replace(strVar, "")
                            Case "ShortTermCapGain"
                                ' The empty third argument matches the unused RootNodeName slot of
                                ' this routine's own signature.
                                ImportShortTermCapGainForITR6(XmlDoc, strVar, "", nsmgr)
                            Case "LongTermCapGain"
                                ImportLongTermCapGainITR6(XmlDoc, strVar, "", nsmgr)
                            Case "IncChargeableHeadCapGain"
                                ' Val reads the leading number and ignores what follows, and text
                                ' with no leading number gives 0: "1500abc" becomes 1500. The
                                ' resulting Double is then converted to the box's text.
                                txtTotalCG.Text = Val(.InnerText)

                            Case "DeducClaimInfo"

                                If .HasChildNodes = True Then

                                    ' An index loop is used because intRow also serves as the grid
                                    ' row. The child at position k writes to row k.
                                    For intRow = 0 To .ChildNodes.Count - 1
                                        SubChildNodes = .ChildNodes(intRow)
                                        If SubChildNodes IsNot Nothing Then
                                            With SubChildNodes
                                                ' The row count grows by one for every child,
                                                ' including TotDeductClaim and DeductPAN, but cells
                                                ' are written at intRow counted from the top. On an
                                                ' empty sheet, children DeducClaimDtls,
                                                ' DeducClaimDtls, TotDeductClaim give three rows:
                                                ' rows 0 and 1 are filled and row 2 stays blank.
                                                sprCGDeduct_Sheet1.RowCount = sprCGDeduct_Sheet1.RowCount + 1
                                                ' This inner With now refers to the child node, so
                                                ' .Name and .ChildNodes below refer to it and not to
                                                ' DeducClaimInfo.
                                                Select Case .Name.Replace(strVar, "")
                                                    Case "DeducClaimDtls"
                                                        Dim T As Integer
                                                        ' Fields are matched by name rather than by
                                                        ' position, so their order inside DeducClaimDtls
                                                        ' does not matter and missing fields leave their
                                                        ' cells empty.
                                                        For T = 0 To .ChildNodes.Count - 1
                                                            Select Case .ChildNodes(T).Name.Replace(strVar, "")
                                                                Case "DeductedSecCode"
                                                                    sprCGDeduct_Sheet1.Cells(intRow, 0).Text = .ChildNodes(T).InnerText
                                                                Case "AmtDeducted"
                                                                    ' Amount columns 1, 2 and 4 receive numeric Values
                                                                    ' through Val, while column 0 holds the code as
                                                                    ' text.
                                                                    sprCGDeduct_Sheet1.Cells(intRow, 1).Value = Val(.ChildNodes(T).InnerText)
                                                                Case "CostofAsset"
                                                                    sprCGDeduct_Sheet1.Cells(intRow, 2).Value = Val(.ChildNodes(T).InnerText)
                                                                Case "DateofAcquist"
                                                                    ' A date that IsDate rejects leaves column 3 as it
                                                                    ' was. Accepted text is parsed by CDate under the
                                                                    ' current culture and then rewritten as
                                                                    ' day/month/year: a parsed 5 March 2020 is stored as
                                                                    ' "05/03/2020".
                                                                    If IsDate(.ChildNodes(T).InnerText) = True Then
                                                                        sprCGDeduct_Sheet1.Cells(intRow, 3).Text = CDate(.ChildNodes(T).InnerText).ToString("dd/MM/yyyy")
                                                                    End If
                                                                Case "AmtDeposited"
                                                                    sprCGDeduct_Sheet1.Cells(intRow, 4).Value = Val(.ChildNodes(T).InnerText)
                                                            End Select
                                                        Next
                                                    Case "TotDeductClaim"
                                                        ' Copied as raw text without Val, so non-numeric
                                                        ' content reaches the box unchanged.
                                                        txtTotalDeductClaim.Text = .InnerText
                                                    Case "DeductPAN"
                                                        ' An element with text content has that text as its
                                                        ' first child node, so ChildNodes(0).InnerText reads
                                                        ' the element's text. An empty element has no
                                                        ' children and clears the box instead.
                                                        If .HasChildNodes = True Then
                                                            txtDeductPAN.Text = .ChildNodes(0).InnerText
                                                        Else
                                                            txtDeductPAN.Text = ""
                                                        End If
                                                End Select
                                            End With
                                        End If
                                    Next
                                End If
                            Case "CurrYrLosses"
                                If .HasChildNodes = True Then

                                    ' Each recognised element fills one fixed row of
                                    ' sprCGSetOffLOsses_Sheet1. Values are read by child position,
                                    ' not by child name, so the XML must keep its child order.
                                    For Each SubChildNodes In .ChildNodes
                                        If SubChildNodes IsNot Nothing Then
                                            With SubChildNodes
                                                Select Case .Name.Replace(strVar, "")
                                                    ' Child 0 is never read; reading starts at child 1.
                                                    ' Here children 1 to 5 go to columns 3 to 7 of row
                                                    ' 0. A missing child raises an error, that cell is
                                                    ' skipped, and the remaining cells still load.
                                                    Case "InLossSetOff"
                                                        sprCGSetOffLOsses_Sheet1.Cells(0, 3).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(0, 4).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(0, 5).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(0, 6).Text = Val(SubChildNodes.ChildNodes(4).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(0, 7).Text = Val(SubChildNodes.ChildNodes(5).InnerText)


                                                    ' Row 1 uses a different column set: children 1 to 4
                                                    ' go to columns 2, 4, 5 and 8. Each row below has
                                                    ' its own mapping, so a column can only be moved by
                                                    ' editing that row's branch.
                                                    Case "InStcg15Per"
                                                        sprCGSetOffLOsses_Sheet1.Cells(1, 2).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(1, 4).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(1, 5).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(1, 8).Text = Val(SubChildNodes.ChildNodes(4).InnerText)

                                                    ' Row 2: children 1 to 4 go to columns 2, 3, 5 and
                                                    ' 8.
                                                    Case "InStcg30Per"
                                                        sprCGSetOffLOsses_Sheet1.Cells(2, 2).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(2, 3).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(2, 5).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(2, 8).Text = Val(SubChildNodes.ChildNodes(4).InnerText)


                                                    ' Row 3: children 1 to 4 go to columns 2, 3, 4 and
                                                    ' 8.
                                                    Case "InStcgAppRate"
                                                        sprCGSetOffLOsses_Sheet1.Cells(3, 2).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(3, 3).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(3, 4).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(3, 8).Text = Val(SubChildNodes.ChildNodes(4).InnerText)



                                                    ' Row 4 reads six values: children 1 to 6 go to
                                                    ' columns 2, 3, 4, 5, 7 and 8.
                                                    Case "InLtcg10Per"
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 2).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 3).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 4).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 5).Text = Val(SubChildNodes.ChildNodes(4).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 7).Text = Val(SubChildNodes.ChildNodes(5).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(4, 8).Text = Val(SubChildNodes.ChildNodes(6).InnerText)


                                                    ' Row 5: children 1 to 6 go to columns 2, 3, 4, 5, 6
                                                    ' and 8.
                                                    Case "InLtcg20Per"
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 2).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 3).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 4).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 5).Text = Val(SubChildNodes.ChildNodes(4).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 6).Text = Val(SubChildNodes.ChildNodes(5).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(5, 8).Text = Val(SubChildNodes.ChildNodes(6).InnerText)


                                                    ' Row 6: children 1 to 5 go to columns 3 to 7, the
                                                    ' same layout as row 0.
                                                    Case "TotLossSetOff"
                                                        sprCGSetOffLOsses_Sheet1.Cells(6, 3).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(6, 4).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(6, 5).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(6, 6).Text = Val(SubChildNodes.ChildNodes(4).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(6, 7).Text = Val(SubChildNodes.ChildNodes(5).InnerText)


                                                    ' Row 7: children 1 to 5 go to columns 3 to 7.
                                                    Case "LossRemainSetOff"
                                                        sprCGSetOffLOsses_Sheet1.Cells(7, 3).Text = Val(SubChildNodes.ChildNodes(1).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(7, 4).Text = Val(SubChildNodes.ChildNodes(2).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(7, 5).Text = Val(SubChildNodes.ChildNodes(3).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(7, 6).Text = Val(SubChildNodes.ChildNodes(4).InnerText)
                                                        sprCGSetOffLOsses_Sheet1.Cells(7, 7).Text = Val(SubChildNodes.ChildNodes(5).InnerText)


                                                End Select
                                            End With
                                        End If
                                    Next
                                End If
                            Case "AccruOrRecOfCG"
                                ' Each recognised element fills one row, 0 to 4, of
                                ' sprSetOffCY_Sheet1, in the order the Case labels appear below.
                                ' Values are copied as raw text without Val.
                                If .HasChildNodes = True Then

                                    For Each SubChildNodes In .ChildNodes
                                        If SubChildNodes IsNot Nothing Then
                                            With SubChildNodes
                                                Select Case .Name.Replace(strVar, "")
                                                    Case "ShortTermUnder15Per"
                                                        ' Values come from the grandchildren under the
                                                        ' element's first child, by position. Grandchildren
                                                        ' 0 to 4 go to columns 1 to 5, and column 0 is never
                                                        ' written. The same layout repeats for the four rows
                                                        ' that follow.
                                                        sprSetOffCY_Sheet1.Cells(0, 1).Text = SubChildNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                        sprSetOffCY_Sheet1.Cells(0, 2).Text = SubChildNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                        sprSetOffCY_Sheet1.Cells(0, 3).Text = SubChildNodes.ChildNodes(0).ChildNodes(2).InnerText
                                                        sprSetOffCY_Sheet1.Cells(0, 4).Text = SubChildNodes.ChildNodes(0).ChildNodes(3).InnerText
                                                        sprSetOffCY_Sheet1.Cells(0, 5).Text = SubChildNodes.ChildNodes(0).ChildNodes(4).InnerText

                                                    Case "ShortTermUnder30Per"
                                                        sprSetOffCY_Sheet1.Cells(1, 1).Text = SubChildNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                        sprSetOffCY_Sheet1.Cells(1, 2).Text = SubChildNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                        sprSetOffCY_Sheet1.Cells(1, 3).Text = SubChildNodes.ChildNodes(0).ChildNodes(2).InnerText
                                                        sprSetOffCY_Sheet1.Cells(1, 4).Text = SubChildNodes.ChildNodes(0).ChildNodes(3).InnerText
                                                        sprSetOffCY_Sheet1.Cells(1, 5).Text = SubChildNodes.ChildNodes(0).ChildNodes(4).InnerText

                                                    Case "ShortTermUnderAppRate"
                                                        sprSetOffCY_Sheet1.Cells(2, 1).Text = SubChildNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                        sprSetOffCY_Sheet1.Cells(2, 2).Text = SubChildNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                        sprSetOffCY_Sheet1.Cells(2, 3).Text = SubChildNodes.ChildNodes(0).ChildNodes(2).InnerText
                                                        sprSetOffCY_Sheet1.Cells(2, 4).Text = SubChildNodes.ChildNodes(0).ChildNodes(3).InnerText
                                                        sprSetOffCY_Sheet1.Cells(2, 5).Text = SubChildNodes.ChildNodes(0).ChildNodes(4).InnerText

                                                    Case "LongTermUnder10Per"
                                                        sprSetOffCY_Sheet1.Cells(3, 1).Text = SubChildNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                        sprSetOffCY_Sheet1.Cells(3, 2).Text = SubChildNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                        sprSetOffCY_Sheet1.Cells(3, 3).Text = SubChildNodes.ChildNodes(0).ChildNodes(2).InnerText
                                                        sprSetOffCY_Sheet1.Cells(3, 4).Text = SubChildNodes.ChildNodes(0).ChildNodes(3).InnerText
                                                        sprSetOffCY_Sheet1.Cells(3, 5).Text = SubChildNodes.ChildNodes(0).ChildNodes(4).InnerText

                                                    Case "LongTermUnder20Per"
                                                        sprSetOffCY_Sheet1.Cells(4, 1).Text = SubChildNodes.ChildNodes(0).ChildNodes(0).InnerText
                                                        sprSetOffCY_Sheet1.Cells(4, 2).Text = SubChildNodes.ChildNodes(0).ChildNodes(1).InnerText
                                                        sprSetOffCY_Sheet1.Cells(4, 3).Text = SubChildNodes.ChildNodes(0).ChildNodes(2).InnerText
                                                        sprSetOffCY_Sheet1.Cells(4, 4).Text = SubChildNodes.ChildNodes(0).ChildNodes(3).InnerText
                                                        sprSetOffCY_Sheet1.Cells(4, 5).Text = SubChildNodes.ChildNodes(0).ChildNodes(4).InnerText
                                                End Select
                                            End With
                                        End If
                                    Next
                                End If


                        End Select
                    End With
                End If
            Next
        End If

    End Sub

End Class
