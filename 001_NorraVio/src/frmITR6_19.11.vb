' Loads the donation schedules of an XML return into this form's spreadsheet grids and total
' boxes. One routine finds the Schedule80G, Schedule80RA and Schedule80GGA elements with XPath
' queries built from the caller's prefix and namespace manager. It walks their children and writes
' each recognised field into a fixed column of the matching sheet, adding rows as needed. Element
' names are compared after the prefix is removed, so the same case labels work for prefixed names.
' Once every grid is filled, the sheets' change handlers are invoked so they run on the imported
' values.
Imports System.Xml

Partial Public Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller passes the loaded document, the namespace prefix used both in the XPath queries
    ''' and in element names, and a namespace manager that can resolve that prefix. Control goes
    ''' Schedule80G, then Schedule80RA, then Schedule80GGA, then the change handlers, so the
    ''' handlers see every sheet already populated. Cells are overwritten in place and rows are only
    ''' ever added, never cleared or removed, so values already sitting in rows beyond those written
    ''' stay as they were.
    ''' </summary>
    Private Sub ImportSchedule80G_80RA_80GGA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Every runtime error in the routine is swallowed and execution resumes with the following
        ' statement. A missing element, a short address block or a failed conversion therefore
        ' leaves the affected cell untouched rather than aborting the import.
        On Error Resume Next
        Dim i As Integer
        Dim RowIndex As Integer
        Dim ColIndex As Integer
        Dim nodes As XmlNode
        Dim nodee As XmlNode
        ' The leading // searches the whole document, and SelectSingleNode returns only the first
        ' match, so a second Schedule80G element would be ignored.
        nodes = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80G", nsmgr)
        ' Leaving here also skips the 80RA and 80GGA imports and the change-handler calls at the
        ' end, so a document without Schedule80G loads nothing at all.
        If (nodes Is Nothing) Then Exit Sub
        If (nodes.HasChildNodes) Then
            For i = 0 To nodes.ChildNodes.Count - 1
                nodee = nodes.ChildNodes.Item(i)
                If (nodee IsNot Nothing) Then
                    ' Replace strips the prefix wherever it occurs in the name: with a prefix of
                    ' p:, for instance, p:Don100Percent becomes Don100Percent, so the labels below
                    ' are written without prefixes. Children with any other name fall through with
                    ' no effect.
                    Select Case nodee.Name.Replace(strVar, "")
                        ' Each of the four 80G categories has its own sheet, A to D, with an
                        ' identical column layout: 0 name, 1 to 4 address parts, 5 PAN, 6 cash
                        ' amount, 7 other-mode amount, 8 total amount, 9 eligible amount.
                        Case "Don100Percent"
                            If (nodee.HasChildNodes) Then
                                ' The row written is the child's position inside the category
                                ' node, not a count of donees, so any child that is not
                                ' DoneeDetail still uses up a row index and leaves that row blank.
                                For RowIndex = 0 To nodee.ChildNodes.Count - 1
                                    ' Keeps one spare row below the row being filled. With
                                    ' RowCount 3, RowIndex 0 and 1 need nothing; RowIndex 2 meets
                                    ' 2 >= 2 and raises RowCount to 4, so the sheet ends with an
                                    ' empty trailing row.
                                    If (RowIndex >= spr80GA_Sheet1.RowCount - 1) Then spr80GA_Sheet1.RowCount += 1
                                    Select Case nodee.ChildNodes.Item(RowIndex).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If (nodee.ChildNodes.Item(RowIndex).HasChildNodes) Then
                                                ' Each donee field is matched by name, so the order
                                                ' of fields inside DoneeDetail does not matter; only
                                                ' AddressDetail relies on order.
                                                For ColIndex = 0 To nodee.ChildNodes.Item(RowIndex).ChildNodes.Count - 1
                                                    Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(RowIndex).ChildNodes.Item(ColIndex), XmlElement)
                                                    If (childnode IsNot Nothing) Then
                                                        Select Case childnode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GA_Sheet1.Cells(RowIndex, 0).Text = childnode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GA_Sheet1.Cells(RowIndex, 5).Text = childnode.InnerText
                                                            Case "AddressDetail"
                                                                ' The four address parts are read by position, not
                                                                ' by name: line, city, state code, pin. If fewer
                                                                ' than four children exist, ChildNodes returns
                                                                ' Nothing for the missing index, InnerText raises an
                                                                ' error, and that cell keeps its old value.
                                                                spr80GA_Sheet1.Cells(RowIndex, 1).Text = childnode.ChildNodes(0).InnerText
                                                                spr80GA_Sheet1.Cells(RowIndex, 2).Text = childnode.ChildNodes(1).InnerText
                                                                ' The raw state code from the XML is passed through
                                                                ' TPITRMod1.DecodeState, and the returned text is
                                                                ' what the grid shows.
                                                                spr80GA_Sheet1.Cells(RowIndex, 3).Text = TPITRMod1.DecodeState(childnode.ChildNodes(2).InnerText)
                                                                spr80GA_Sheet1.Cells(RowIndex, 4).Text = childnode.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                ' Val reads the leading numeric part and stops at
                                                                ' the first character it cannot use: 2500 gives
                                                                ' 2500, 2500abc gives 2500, and text with no leading
                                                                ' digits gives 0. Amounts here are stored as numbers
                                                                ' through Value, while the 80RA and 80GGA sheets
                                                                ' receive raw Text.
                                                                spr80GA_Sheet1.Cells(RowIndex, 6).Value = Val(childnode.InnerText)
                                                            Case "DonationAmtOtherMode"
                                                                spr80GA_Sheet1.Cells(RowIndex, 7).Value = Val(childnode.InnerText)
                                                            Case "DonationAmt"
                                                                spr80GA_Sheet1.Cells(RowIndex, 8).Value = Val(childnode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GA_Sheet1.Cells(RowIndex, 9).Value = Val(childnode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Same layout and row handling as the block above, written to sheet B.
                        Case "Don50PercentNoApprReqd"
                            If (nodee.HasChildNodes) Then
                                For RowIndex = 0 To nodee.ChildNodes.Count - 1
                                    If (RowIndex >= spr80GB_Sheet1.RowCount - 1) Then spr80GB_Sheet1.RowCount += 1
                                    Select Case nodee.ChildNodes.Item(RowIndex).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If (nodee.ChildNodes.Item(RowIndex).HasChildNodes) Then
                                                For ColIndex = 0 To nodee.ChildNodes.Item(RowIndex).ChildNodes.Count - 1
                                                    Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(RowIndex).ChildNodes.Item(ColIndex), XmlElement)
                                                    If (childnode IsNot Nothing) Then
                                                        Select Case childnode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GB_Sheet1.Cells(RowIndex, 0).Text = childnode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GB_Sheet1.Cells(RowIndex, 5).Text = childnode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GB_Sheet1.Cells(RowIndex, 1).Text = childnode.ChildNodes(0).InnerText
                                                                spr80GB_Sheet1.Cells(RowIndex, 2).Text = childnode.ChildNodes(1).InnerText
                                                                spr80GB_Sheet1.Cells(RowIndex, 3).Text = TPITRMod1.DecodeState(childnode.ChildNodes(2).InnerText)
                                                                spr80GB_Sheet1.Cells(RowIndex, 4).Text = childnode.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GB_Sheet1.Cells(RowIndex, 6).Value = Val(childnode.InnerText)
                                                            Case "DonationAmtOtherMode"
                                                                spr80GB_Sheet1.Cells(RowIndex, 7).Value = Val(childnode.InnerText)
                                                            Case "DonationAmt"
                                                                spr80GB_Sheet1.Cells(RowIndex, 8).Value = Val(childnode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GB_Sheet1.Cells(RowIndex, 9).Value = Val(childnode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Same layout and row handling as the first category, written to sheet C.
                        Case "Don100PercentApprReqd"
                            If (nodee.HasChildNodes) Then
                                For RowIndex = 0 To nodee.ChildNodes.Count - 1
                                    If (RowIndex >= spr80GC_Sheet1.RowCount - 1) Then spr80GC_Sheet1.RowCount += 1
                                    Select Case nodee.ChildNodes.Item(RowIndex).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If (nodee.ChildNodes.Item(RowIndex).HasChildNodes) Then
                                                For ColIndex = 0 To nodee.ChildNodes.Item(RowIndex).ChildNodes.Count - 1
                                                    Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(RowIndex).ChildNodes.Item(ColIndex), XmlElement)
                                                    If (childnode IsNot Nothing) Then
                                                        Select Case childnode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GC_Sheet1.Cells(RowIndex, 0).Text = childnode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GC_Sheet1.Cells(RowIndex, 5).Text = childnode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GC_Sheet1.Cells(RowIndex, 1).Text = childnode.ChildNodes(0).InnerText
                                                                spr80GC_Sheet1.Cells(RowIndex, 2).Text = childnode.ChildNodes(1).InnerText
                                                                spr80GC_Sheet1.Cells(RowIndex, 3).Text = TPITRMod1.DecodeState(childnode.ChildNodes(2).InnerText)
                                                                spr80GC_Sheet1.Cells(RowIndex, 4).Text = childnode.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GC_Sheet1.Cells(RowIndex, 6).Value = Val(childnode.InnerText)
                                                            Case "DonationAmtOtherMode"
                                                                spr80GC_Sheet1.Cells(RowIndex, 7).Value = Val(childnode.InnerText)
                                                            Case "DonationAmt"
                                                                spr80GC_Sheet1.Cells(RowIndex, 8).Value = Val(childnode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GC_Sheet1.Cells(RowIndex, 9).Value = Val(childnode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Same layout and row handling as the first category, written to sheet D.
                        Case "Don50PercentApprReqd"
                            If (nodee.HasChildNodes) Then
                                For RowIndex = 0 To nodee.ChildNodes.Count - 1
                                    If (RowIndex >= spr80GD_Sheet1.RowCount - 1) Then spr80GD_Sheet1.RowCount += 1
                                    Select Case nodee.ChildNodes.Item(RowIndex).Name.Replace(strVar, "")
                                        Case "DoneeDetail"
                                            If (nodee.ChildNodes.Item(RowIndex).HasChildNodes) Then
                                                For ColIndex = 0 To nodee.ChildNodes.Item(RowIndex).ChildNodes.Count - 1
                                                    Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(RowIndex).ChildNodes.Item(ColIndex), XmlElement)
                                                    If (childnode IsNot Nothing) Then
                                                        Select Case childnode.Name.Replace(strVar, "")
                                                            Case "DoneeName"
                                                                spr80GD_Sheet1.Cells(RowIndex, 0).Text = childnode.InnerText
                                                            Case "DoneePAN"
                                                                spr80GD_Sheet1.Cells(RowIndex, 5).Text = childnode.InnerText
                                                            Case "AddressDetail"
                                                                spr80GD_Sheet1.Cells(RowIndex, 1).Text = childnode.ChildNodes(0).InnerText
                                                                spr80GD_Sheet1.Cells(RowIndex, 2).Text = childnode.ChildNodes(1).InnerText
                                                                spr80GD_Sheet1.Cells(RowIndex, 3).Text = TPITRMod1.DecodeState(childnode.ChildNodes(2).InnerText)
                                                                spr80GD_Sheet1.Cells(RowIndex, 4).Text = childnode.ChildNodes(3).InnerText
                                                            Case "DonationAmtCash"
                                                                spr80GD_Sheet1.Cells(RowIndex, 6).Value = Val(childnode.InnerText)
                                                            Case "DonationAmtOtherMode"
                                                                spr80GD_Sheet1.Cells(RowIndex, 7).Value = Val(childnode.InnerText)
                                                            Case "DonationAmt"
                                                                spr80GD_Sheet1.Cells(RowIndex, 8).Value = Val(childnode.InnerText)
                                                            Case "DonationElgAmt"
                                                                spr80GD_Sheet1.Cells(RowIndex, 9).Value = Val(childnode.InnerText)
                                                        End Select
                                                    End If
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        ' Both totals are copied verbatim from the XML into the text boxes; they
                        ' are not recomputed from the grid rows here.
                        Case "TotalEligibleDonationsUs80G"
                            txtTotalElgDonation.Text = nodee.InnerText
                        Case "TotalDonationsUs80G"
                            txtTotalDonations.Text = nodee.InnerText
                    End Select
                End If
            Next
        End If


        '80RA
        nodes = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80RA", nsmgr)
        If (nodes.HasChildNodes) Then
            ' The donee row is counted apart from the child index and is shared across every
            ' DonationDtlsSciRsrchRuralDev group. Donees from several groups are therefore
            ' appended one after another rather than restarting at row 0.
            Dim RowIndex80RA As Int16 = 0
            ' The schedule is looked up again on each pass, which yields the same node already
            ' held in nodes. The Int16 counters limit how many children can be indexed.
            For NodeIndex80RA As Int16 = 0 To XmlDoc.SelectSingleNode("//" + strVar + "Schedule80RA", nsmgr).ChildNodes.Count - 1
                nodee = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80RA", nsmgr).ChildNodes.Item(NodeIndex80RA)
                Select Case nodee.Name.Replace(strVar, "")
                    Case "DonationDtlsSciRsrchRuralDev"
                        If (nodee.HasChildNodes) Then
                            ' Here each child is one field of a donee, not a whole donee; all
                            ' fields go to row RowIndex80RA until that row is closed.
                            For ColIndex80RA As Int16 = 0 To nodee.ChildNodes.Count - 1
                                ' Same spare-row rule as the 80G sheets, but keyed on the running
                                ' donee row. It runs for every field, and the row count only grows
                                ' once per new donee row because the index changes only after the
                                ' closing field.
                                If (RowIndex80RA >= spr80RA_Sheet1.RowCount - 1) Then spr80RA_Sheet1.RowCount += 1
                                Select Case nodee.ChildNodes.Item(ColIndex80RA).Name.Replace(strVar, "")
                                    Case "NameOfDonee"
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 0).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText

                                    ' Address parts here are matched by name, so their order does
                                    ' not matter, unlike the positional read used for the 80G
                                    ' sheets.
                                    Case "AddressDetail"
                                        Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(ColIndex80RA), XmlElement)
                                        For dtlIndex = 0 To childnode.ChildNodes.Count - 1
                                            Select Case childnode.ChildNodes.Item(dtlIndex).Name.Replace(strVar, "")
                                                Case "AddrDetail"
                                                    ' IIf returns an Object that is assigned to Text;
                                                    ' the Nothing branch would show 0, or an empty
                                                    ' string in the state-code case.
                                                    spr80RA_Sheet1.Cells(RowIndex80RA, 1).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                                Case "CityOrTownOrDistrict"
                                                    spr80RA_Sheet1.Cells(RowIndex80RA, 2).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                                Case "StateCode"
                                                    spr80RA_Sheet1.Cells(RowIndex80RA, 3).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, "", TPITRMod1.DecodeState(childnode.ChildNodes.Item(dtlIndex).InnerText))
                                                Case "PinCode"
                                                    spr80RA_Sheet1.Cells(RowIndex80RA, 4).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                            End Select
                                        Next


                                    Case "DoneePAN"
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 5).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText

                                    Case "DonationAmtCash"
                                        ' Amounts go in as the raw XML text rather than through
                                        ' Val, so the cell holds exactly what the file contained.
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 6).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText
                                    Case "DonationAmtOtherMode"
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 7).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText
                                    Case "DonationAmt"
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 8).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText
                                    ' EligibleDonationAmt closes the current donee, since the row
                                    ' advances after it is written. For example, two donees each
                                    ' listing name, address, PAN, cash, other-mode, total and
                                    ' eligible amounts fill rows 0 and 1. A donee lacking
                                    ' EligibleDonationAmt would have its fields overwritten by the
                                    ' next donee's.
                                    Case "EligibleDonationAmt"
                                        spr80RA_Sheet1.Cells(RowIndex80RA, 9).Text = nodee.ChildNodes.Item(ColIndex80RA).InnerText
                                        RowIndex80RA += 1
                                End Select
                            Next
                        End If
                End Select
            Next

        End If

        '80GGA
        If (XmlDoc.SelectSingleNode("//" + strVar + "Schedule80GGA", nsmgr).HasChildNodes) Then
            ' This has its own row counter, independent of the 80RA one, with the same rule of
            ' closing a row on EligibleDonationAmt.
            Dim RowIndex80GGA As Int16 = 0
            For NodeIndex80GGA As Int16 = 0 To XmlDoc.SelectSingleNode("//" + strVar + "Schedule80GGA", nsmgr).ChildNodes.Count - 1
                nodee = XmlDoc.SelectSingleNode("//" + strVar + "Schedule80GGA", nsmgr).ChildNodes.Item(NodeIndex80GGA)
                Select Case nodee.Name.Replace(strVar, "")
                    ' The same child element name as in 80RA is expected here, but the data lands
                    ' on the 80GGA sheet.
                    Case "DonationDtlsSciRsrchRuralDev"
                        If (nodee.HasChildNodes) Then
                            For ColIndex80GGA As Int16 = 0 To nodee.ChildNodes.Count - 1
                                If (RowIndex80GGA >= spr80GGA_Sheet1.RowCount - 1) Then spr80GGA_Sheet1.RowCount += 1
                                Select Case nodee.ChildNodes.Item(ColIndex80GGA).Name.Replace(strVar, "")
                                    ' 80GGA adds the claimed clause as column 0 and shifts every
                                    ' other field one column right compared with 80RA: name 1,
                                    ' address 2 to 5, PAN 6, amounts 7 to 10.
                                    Case "RelevantClauseUndrDedClaimed"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 0).Value = nodee.ChildNodes.Item(ColIndex80GGA).InnerText
                                    Case "NameOfDonee"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 1).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText

                                    Case "AddressDetail"
                                        Dim childnode As XmlElement = CType(nodee.ChildNodes.Item(ColIndex80GGA), XmlElement)
                                        For dtlIndex = 0 To childnode.ChildNodes.Count - 1
                                            Select Case childnode.ChildNodes.Item(dtlIndex).Name.Replace(strVar, "")
                                                Case "AddrDetail"
                                                    spr80GGA_Sheet1.Cells(RowIndex80GGA, 2).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                                Case "CityOrTownOrDistrict"
                                                    spr80GGA_Sheet1.Cells(RowIndex80GGA, 3).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                                Case "StateCode"
                                                    spr80GGA_Sheet1.Cells(RowIndex80GGA, 4).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, "", TPITRMod1.DecodeState(childnode.ChildNodes.Item(dtlIndex).InnerText))
                                                Case "PinCode"
                                                    spr80GGA_Sheet1.Cells(RowIndex80GGA, 5).Text = IIf(childnode.ChildNodes.Item(dtlIndex) Is Nothing, 0, childnode.ChildNodes.Item(dtlIndex).InnerText)
                                            End Select
                                        Next


                                    Case "DoneePAN"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 6).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText

                                    Case "DonationAmtCash"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 7).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText
                                    Case "DonationAmtOtherMode"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 8).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText
                                    Case "DonationAmt"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 9).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText
                                    Case "EligibleDonationAmt"
                                        spr80GGA_Sheet1.Cells(RowIndex80GGA, 10).Text = nodee.ChildNodes.Item(ColIndex80GGA).InnerText
                                        ' Advancing here is what moves the next donee to a new
                                        ' row; any fields that follow EligibleDonationAmt within
                                        ' the same group start filling the next row.
                                        RowIndex80GGA += 1
                                End Select
                            Next
                        End If
                End Select
            Next

        End If

        ' The change handlers are called directly with Nothing for sender and event arguments,
        ' after all sheets are loaded, so each runs once against the full imported data. This
        ' relies on them not dereferencing those arguments, and any error they raise is swallowed
        ' by Resume Next.
        spr80GA_Change(Nothing, Nothing)
        spr80GB_Change(Nothing, Nothing)
        spr80GC_Change(Nothing, Nothing)
        spr80GD_Change(Nothing, Nothing)
        spr80GGA_Change(Nothing, Nothing)
        spr80RA_Change(Nothing, Nothing)
    End Sub
End Class
