' Fills the form's donation grids and total boxes from an XML return document that is already
' loaded into XmlDoc. A single routine finds three schedule sections by XPath, using the shared
' nsmgr and the prefix in strVar. It walks each section's child elements and copies the text of
' every recognised element into a fixed grid cell or text box. In the first section, each of four
' donation categories fills its own sheet, and an entry's row is its position among its siblings.
' The two later sections append rows through a running counter and then call the matching grid's
' change handler directly. XmlDoc, nsmgr and strVar must be set before the call, and runtime
' errors never stop the routine, because On Error Resume Next moves on to the next statement.
Imports System.Xml
Imports W = Microsoft.Office.Interop.Word

Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the Schedule80G, Schedule80GGA and Schedule80RA sections in that order and writes
    ''' their values into the form's controls; it returns nothing and only changes cell and text box
    ''' contents and grid row counts.
    ''' </summary>
    Private Sub ImportSchedule80G()
        ' With Resume Next in force, a statement that raises a runtime error is skipped and
        ' execution continues with the following line, so a failure on one element leaves that
        ' cell or box unchanged while the rest of the import continues.
        On Error Resume Next
        Dim COLL_Node As XmlNode
        Dim Childnod As XmlNode
        ' The XPath "//" prefix searches the whole document, so Schedule80G is found at any depth;
        ' the prefix in strVar plus nsmgr must match the document's namespace for the lookup to
        ' succeed, otherwise COLL_Node is Nothing and the whole first section is skipped.
        COLL_Node = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80G", nsmgr)
        If COLL_Node IsNot Nothing Then
        ' Only direct children of Schedule80G are visited: the four category elements and the four
        ' grand-total elements.
        If COLL_Node.HasChildNodes() Then
            For i As Integer = 0 To COLL_Node.ChildNodes.Count - 1
                Childnod = COLL_Node.ChildNodes(i)
                If Childnod Is Nothing Then Continue For
                ' Every occurrence of the strVar text is removed from the element name before
                ' matching, so a prefixed name such as strVar & "Don100Percent" and the bare
                ' "Don100Percent" fall into the same Case.
                Select Case Childnod.Name.Replace(strVar, "")
                    Case "Don100Percent"
                        If Childnod.HasChildNodes Then
                            ' RowCount is changed only when the category has more than three
                            ' children, and it is set to the full child count, which includes the
                            ' total elements as well as the DoneeDetail entries; for example, 6
                            ' children give 6 rows, while 3 children leave the sheet at whatever
                            ' row count it already had.
                            If Childnod.ChildNodes.Count > 3 Then
                                spr80GA_Sheet1.RowCount = Childnod.ChildNodes.Count
                            End If
                            ' The loop index j is both the child position and the target grid row,
                            ' so a DoneeDetail that is the third child lands in row 2; total
                            ' elements use up an index but write nothing to the grid.
                            For j As Integer = 0 To Childnod.ChildNodes.Count - 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "DoneeDetail"
                                        ' An empty DoneeDetail writes nothing, which leaves that
                                        ' row's cells holding whatever they contained before the
                                        ' import.
                                        If Childnod.ChildNodes(j).HasChildNodes Then
                                            For KK As Integer = 0 To Childnod.ChildNodes(j).ChildNodes.Count - 1
                                                Dim ChildNode As XmlElement
                                                ' Each child of DoneeDetail is assigned to an
                                                ' XmlElement variable, so the switch below
                                                ' dispatches on element names; each name maps to one
                                                ' column.
                                                ChildNode = Childnod.ChildNodes(j).ChildNodes(KK)
                                                If ChildNode Is Nothing Then Continue For
                                                Select Case ChildNode.Name.Replace(strVar, "")
                                                    Case "DoneeName"
                                                        ' Column layout of the four 80G sheets: 0 name, 1
                                                        ' address line, 2 city, 3 state, 4 PIN, 5 PAN, 6
                                                        ' cash amount, 7 other-mode amount, 8 total amount,
                                                        ' 9 eligible amount.
                                                        spr80GA_Sheet1.Cells(j, 0).Text = ChildNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GA_Sheet1.Cells(j, 5).Text = ChildNode.InnerText
                                                    Case "AddressDetail"
                                                        ' AddressDetail is a nested group, so its own
                                                        ' children are walked and each address part is
                                                        ' written to columns 1 through 4 of the same row j.
                                                        With ChildNode
                                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                                    Case "AddrDetail"
                                                                        ' IIf returns an Object and evaluates both arms
                                                                        ' before it chooses; the 0 fallback is taken only
                                                                        ' when the child reference is Nothing, otherwise the
                                                                        ' element text is copied as is.
                                                                        spr80GA_Sheet1.Cells(j, 1).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "CityOrTownOrDistrict"
                                                                        spr80GA_Sheet1.Cells(j, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "StateCode"
                                                                        ' The state code is the only address part that is
                                                                        ' converted through DecodeState before display; the
                                                                        ' address line, city and PIN are copied as raw text.
                                                                        spr80GA_Sheet1.Cells(j, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                                    Case "PinCode"
                                                                        spr80GA_Sheet1.Cells(j, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                End Select
                                                            Next
                                                        End With
                                                    ' The amounts are copied as text with no numeric
                                                    ' parsing, so the sheet shows exactly what the XML
                                                    ' holds, including any formatting or blank values.
                                                    Case "DonationAmtCash"
                                                        spr80GA_Sheet1.Cells(j, 6).Text = ChildNode.InnerText
                                                    Case "DonationAmtOtherMode"
                                                        spr80GA_Sheet1.Cells(j, 7).Text = ChildNode.InnerText
                                                    Case "DonationAmt"
                                                        spr80GA_Sheet1.Cells(j, 8).Text = ChildNode.InnerText
                                                    Case "DonationElgAmt"
                                                        spr80GA_Sheet1.Cells(j, 9).Text = ChildNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' Category totals go to text boxes whose names end in A, tying
                                    ' them to the first sheet; the B, C and D categories below
                                    ' follow the same pattern with their own boxes.
                                    Case "TotDon100PercentCash"
                                        txtCashDonationA.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon100PercentOtherMode"
                                        txtOthDonationA.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotEligibleDon100Percent"
                                        txtELgAmtDonationA.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon100Percent"
                                        txtAmtDonationA.Text = Childnod.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                    ' This category repeats the Don100Percent mapping column for column, but
                    ' targets spr80GB_Sheet1 and the B-suffixed total boxes.
                    Case "Don50PercentNoApprReqd"
                        If Childnod.HasChildNodes Then
                            ' This uses the same more-than-three rule for resizing as the first
                            ' category, applied to this category's own child count.
                            If Childnod.ChildNodes.Count > 3 Then
                                spr80GB_Sheet1.RowCount = Childnod.ChildNodes.Count
                            End If
                            For j As Integer = 0 To Childnod.ChildNodes.Count - 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "DoneeDetail"
                                        ' The row for this donee is again its sibling position j,
                                        ' so the row numbers in each sheet depend only on element
                                        ' order inside that category.
                                        If Childnod.ChildNodes(j).HasChildNodes Then
                                            For KK As Integer = 0 To Childnod.ChildNodes(j).ChildNodes.Count - 1
                                                Dim ChildNode As XmlElement
                                                ChildNode = Childnod.ChildNodes(j).ChildNodes(KK)
                                                If ChildNode Is Nothing Then Continue For

                                                Select Case ChildNode.Name.Replace(strVar, "")
                                                    Case "DoneeName"
                                                        spr80GB_Sheet1.Cells(j, 0).Text = ChildNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GB_Sheet1.Cells(j, 5).Text = ChildNode.InnerText
                                                    Case "AddressDetail"
                                                        With ChildNode
                                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                                    Case "AddrDetail"
                                                                        spr80GB_Sheet1.Cells(j, 1).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "CityOrTownOrDistrict"
                                                                        spr80GB_Sheet1.Cells(j, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "StateCode"
                                                                        spr80GB_Sheet1.Cells(j, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                                    Case "PinCode"
                                                                        spr80GB_Sheet1.Cells(j, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                End Select
                                                            Next
                                                        End With
                                                    Case "DonationAmtCash"
                                                        spr80GB_Sheet1.Cells(j, 6).Text = ChildNode.InnerText
                                                    Case "DonationAmtOtherMode"
                                                        spr80GB_Sheet1.Cells(j, 7).Text = ChildNode.InnerText
                                                    Case "DonationAmt"
                                                        spr80GB_Sheet1.Cells(j, 8).Text = ChildNode.InnerText
                                                    Case "DonationElgAmt"
                                                        spr80GB_Sheet1.Cells(j, 9).Text = ChildNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The total element names for this category carry the
                                    ' NoApprReqd wording, while the eligible total uses the
                                    ' shorter TotEligibleDon50Percent name; each must match
                                    ' exactly, apart from the strVar prefix, or the box stays
                                    ' unchanged.
                                    Case "TotDon50PercentNoApprReqdCash"
                                        txtCashDonationB.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon50PercentNoApprReqdOtherMode"
                                        txtOthDonationB.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotEligibleDon50Percent"
                                        txtELgAmtDonationB.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon50PercentNoApprReqd"
                                        txtAmtDonationB.Text = Childnod.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                    ' This uses the same donee-to-column mapping, targeting spr80GC_Sheet1 and the
                    ' C-suffixed total boxes.
                    Case "Don100PercentApprReqd"
                        If Childnod.HasChildNodes Then
                            If Childnod.ChildNodes.Count > 3 Then
                                spr80GC_Sheet1.RowCount = Childnod.ChildNodes.Count
                            End If
                            ' As in the other categories, the grid row is the child index, and
                            ' total elements consume indexes without writing rows.
                            For j As Integer = 0 To Childnod.ChildNodes.Count - 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "DoneeDetail"
                                        If Childnod.ChildNodes(j).HasChildNodes Then
                                            For KK As Integer = 0 To Childnod.ChildNodes(j).ChildNodes.Count - 1
                                                Dim ChildNode As XmlElement
                                                ChildNode = Childnod.ChildNodes(j).ChildNodes(KK)
                                                If ChildNode Is Nothing Then Continue For
                                                Select Case ChildNode.Name.Replace(strVar, "")
                                                    Case "DoneeName"
                                                        spr80GC_Sheet1.Cells(j, 0).Text = ChildNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GC_Sheet1.Cells(j, 5).Text = ChildNode.InnerText
                                                    Case "AddressDetail"
                                                        With ChildNode
                                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                                    Case "AddrDetail"
                                                                        spr80GC_Sheet1.Cells(j, 1).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "CityOrTownOrDistrict"
                                                                        spr80GC_Sheet1.Cells(j, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "StateCode"
                                                                        spr80GC_Sheet1.Cells(j, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                                    Case "PinCode"
                                                                        spr80GC_Sheet1.Cells(j, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                End Select
                                                            Next
                                                        End With
                                                    Case "DonationAmtCash"
                                                        spr80GC_Sheet1.Cells(j, 6).Text = ChildNode.InnerText
                                                    Case "DonationAmtOtherMode"
                                                        spr80GC_Sheet1.Cells(j, 7).Text = ChildNode.InnerText
                                                    Case "DonationAmt"
                                                        spr80GC_Sheet1.Cells(j, 8).Text = ChildNode.InnerText
                                                    Case "DonationElgAmt"
                                                        spr80GC_Sheet1.Cells(j, 9).Text = ChildNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The Cash, OtherMode and Eligible totals are tested before
                                    ' the plain total name, but because Select Case compares names
                                    ' exactly, the order has no effect on which Case matches.
                                    Case "TotDon100PercentApprReqdCash"
                                        txtCashDonationC.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon100PercentApprReqdOtherMode"
                                        txtOthDonationC.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotEligibleDon100PercentApprReqd"
                                        txtELgAmtDonationC.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon100PercentApprReqd"
                                        txtAmtDonationC.Text = Childnod.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                    ' This uses the same mapping again for spr80GD_Sheet1 and the D-suffixed total
                    ' boxes.
                    Case "Don50PercentApprReqd"
                        If Childnod.HasChildNodes Then
                            If Childnod.ChildNodes.Count > 3 Then
                                spr80GD_Sheet1.RowCount = Childnod.ChildNodes.Count
                            End If
                            For j As Integer = 0 To Childnod.ChildNodes.Count - 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    Case "DoneeDetail"
                                        If Childnod.ChildNodes(j).HasChildNodes Then
                                            For KK As Integer = 0 To Childnod.ChildNodes(j).ChildNodes.Count - 1
                                                Dim ChildNode As XmlElement
                                                ChildNode = Childnod.ChildNodes(j).ChildNodes(KK)
                                                If ChildNode Is Nothing Then Continue For
                                                Select Case ChildNode.Name.Replace(strVar, "")
                                                    Case "DoneeName"
                                                        spr80GD_Sheet1.Cells(j, 0).Text = ChildNode.InnerText
                                                    Case "DoneePAN"
                                                        spr80GD_Sheet1.Cells(j, 5).Text = ChildNode.InnerText
                                                    Case "AddressDetail"
                                                        With ChildNode
                                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                                    Case "AddrDetail"
                                                                        spr80GD_Sheet1.Cells(j, 1).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "CityOrTownOrDistrict"
                                                                        spr80GD_Sheet1.Cells(j, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                    Case "StateCode"
                                                                        spr80GD_Sheet1.Cells(j, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                                    Case "PinCode"
                                                                        spr80GD_Sheet1.Cells(j, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                                End Select
                                                            Next
                                                        End With
                                                    Case "DonationAmtCash"
                                                        spr80GD_Sheet1.Cells(j, 6).Text = ChildNode.InnerText
                                                    Case "DonationAmtOtherMode"
                                                        spr80GD_Sheet1.Cells(j, 7).Text = ChildNode.InnerText
                                                    Case "DonationAmt"
                                                        spr80GD_Sheet1.Cells(j, 8).Text = ChildNode.InnerText
                                                    Case "DonationElgAmt"
                                                        spr80GD_Sheet1.Cells(j, 9).Text = ChildNode.InnerText
                                                End Select
                                            Next
                                        End If
                                    ' The cash total for this category goes to txtCashDonationd;
                                    ' the other three D boxes are named with an upper-case D.
                                    Case "TotDon50PercentApprReqdCash"
                                        txtCashDonationd.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon50PercentApprReqdOtherMode"
                                        txtOthDonationD.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotEligibleDon50PercentApprReqd"
                                        txtELgAmtDonationD.Text = Childnod.ChildNodes(j).InnerText
                                    Case "TotDon50PercentApprReqd"
                                        txtAmtDonationD.Text = Childnod.ChildNodes(j).InnerText
                                End Select
                            Next
                        End If
                    ' The grand totals are direct children of Schedule80G rather than of a
                    ' category, so their InnerText is read from Childnod itself.
                    Case "TotalDonationsUs80GCash"
                        txtTotalCashDonat80G.Text = Childnod.InnerText
                    Case "TotalDonationsUs80GOtherMode"
                        txtTotalOthDonat80G.Text = Childnod.InnerText
                    Case "TotalEligibleDonationsUs80G"
                        txtTotalElgDonation.Text = Childnod.InnerText
                    Case "TotalDonationsUs80G"
                        txtTotalDonations.Text = Childnod.InnerText
                End Select
            Next
        End If
        End If

        ' Schedule80GGA is looked up once here only to test for presence; the lines below repeat
        ' the same XPath query for the child check, the loop bound and every child access.
        COLL_Node = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr)
        If COLL_Node IsNot Nothing Then
        If XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).HasChildNodes Then
            ' RowIndex is separate from the loop counters and moves forward only when a record's
            ' last expected field arrives, so all fields of one donation record share a row.
            Dim RowIndex As Short = 0
            ' The loop counter and RowIndex are typed Short, which limits both to values up to
            ' 32767.
            For i As Short = 0 To XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes.Count - 1
                Childnod = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes(i)
                ' Only DonationDtlsSciRsrchRuralDev children are handled in this section; any
                ' other child name falls through the Select with no effect.
                Select Case Childnod.Name.Replace(strVar, "")
                    Case "DonationDtlsSciRsrchRuralDev"
                        If Childnod.HasChildNodes Then
                            For j As Short = 0 To Childnod.ChildNodes.Count - 1
                                ' Before each field the grid gains one row if RowIndex has reached
                                ' the last row, which keeps a spare row beyond the current one;
                                ' for example, with RowCount 2 and RowIndex 1, RowCount becomes 3,
                                ' and the next check does nothing.
                                If RowIndex >= spr80GGA_Sheet1.RowCount - 1 Then spr80GGA_Sheet1.RowCount += 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    ' Column layout of spr80GGA: 0 clause, 1 donee name, 2 to 5
                                    ' address parts, 6 PAN, 7 cash, 8 other mode, 9 total amount,
                                    ' 10 eligible amount.
                                    Case "RelevantClauseUndrDedClaimed"
                                        ' The clause cell is written through Value instead of
                                        ' Text, the only such cell in this routine, so the cell
                                        ' type configured for column 0 governs how it is stored
                                        ' and shown.
                                        spr80GGA_Sheet1.Cells(RowIndex, 0).Value = Childnod.ChildNodes(j).InnerText
                                    Case "NameOfDonee"
                                        spr80GGA_Sheet1.Cells(RowIndex, 1).Text = Childnod.ChildNodes(j).InnerText
                                    ' The address parts go to columns 2 to 5 here, one column to
                                    ' the right of the 80G sheets, because column 0 holds the
                                    ' clause.
                                    Case "AddressDetail"
                                        With Childnod.ChildNodes(j)
                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        spr80GGA_Sheet1.Cells(RowIndex, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                    Case "CityOrTownOrDistrict"
                                                        spr80GGA_Sheet1.Cells(RowIndex, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                    Case "StateCode"
                                                        spr80GGA_Sheet1.Cells(RowIndex, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                    Case "PinCode"
                                                        spr80GGA_Sheet1.Cells(RowIndex, 5).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                End Select
                                            Next
                                        End With
                                    Case "DoneePAN"
                                        spr80GGA_Sheet1.Cells(RowIndex, 6).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmtCash"
                                        spr80GGA_Sheet1.Cells(RowIndex, 7).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmtOtherMode"
                                        spr80GGA_Sheet1.Cells(RowIndex, 8).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmt"
                                        spr80GGA_Sheet1.Cells(RowIndex, 9).Text = Childnod.ChildNodes(j).InnerText
                                    ' EligibleDonationAmt ends a record: after it is written,
                                    ' RowIndex advances, so any fields that follow in the same
                                    ' parent go to the next row; a record without this element
                                    ' leaves RowIndex where it is, and the next record's fields
                                    ' overwrite the same row.
                                    Case "EligibleDonationAmt"
                                        spr80GGA_Sheet1.Cells(RowIndex, 10).Text = Childnod.ChildNodes(j).InnerText
                                        RowIndex += 1
                                End Select
                            Next
                        End If
                End Select
            Next
            ' The change handler is called with Nothing for both sender and arguments, after all
            ' rows are filled, so whatever it does runs once over the imported data rather than
            ' once per cell.
            spr80GGA_Change(Nothing, Nothing)
        End If
        End If

        ' Schedule80RA is looked up here, and its HasChildNodes result decides whether the block
        ' below runs.
        COLL_Node = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80RA", nsmgr)
        If COLL_Node.HasChildNodes Then
            ' This section's RowIndex is declared in its own block, so it starts again at 0 and
            ' does not continue from the 80GGA count.
            Dim RowIndex As Short = 0
            ' The loop bound and each child are taken from the Schedule80GGA node, not from
            ' COLL_Node, so the records read here are DonationDtlsSciRsrchRuralDev children of
            ' Schedule80GGA.
            For i As Short = 0 To XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes.Count - 1
                Childnod = XmlDoc.SelectSingleNode("//" & strVar & "Schedule80GGA", nsmgr).ChildNodes(i)
                Select Case Childnod.Name.Replace(strVar, "")
                    Case "DonationDtlsSciRsrchRuralDev"
                        If Childnod.HasChildNodes Then
                            For j As Short = 0 To Childnod.ChildNodes.Count - 1
                                ' The same spare-row rule as in 80GGA applies, but it is checked
                                ' against spr80RA_Sheet1's own row count.
                                If RowIndex >= spr80RA_Sheet1.RowCount - 1 Then spr80RA_Sheet1.RowCount += 1
                                Select Case Childnod.ChildNodes(j).Name.Replace(strVar, "")
                                    ' Column layout of spr80RA: 0 donee name, 1 to 4 address
                                    ' parts, 5 PAN, 6 cash, 7 other mode, 8 total amount, 9
                                    ' eligible amount; there is no clause column, so every field
                                    ' sits one column to the left of its 80GGA position.
                                    Case "NameOfDonee"
                                        spr80RA_Sheet1.Cells(RowIndex, 0).Text = Childnod.ChildNodes(j).InnerText
                                    Case "AddressDetail"
                                        With Childnod.ChildNodes(j)
                                            For cnt As Integer = 0 To .ChildNodes.Count - 1
                                                Select Case .ChildNodes(cnt).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        spr80RA_Sheet1.Cells(RowIndex, 1).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                    Case "CityOrTownOrDistrict"
                                                        spr80RA_Sheet1.Cells(RowIndex, 2).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                    Case "StateCode"
                                                        ' As elsewhere, only the state code is passed
                                                        ' through DecodeState; the other address parts are
                                                        ' copied as text, or as 0 when the child reference
                                                        ' is Nothing.
                                                        spr80RA_Sheet1.Cells(RowIndex, 3).Text = IIf(.ChildNodes(cnt) Is Nothing, "", DecodeState(.ChildNodes(cnt).InnerText))
                                                    Case "PinCode"
                                                        spr80RA_Sheet1.Cells(RowIndex, 4).Text = IIf(.ChildNodes(cnt) Is Nothing, 0, .ChildNodes(cnt).InnerText)
                                                End Select
                                            Next
                                        End With
                                    Case "DoneePAN"
                                        spr80RA_Sheet1.Cells(RowIndex, 5).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmtCash"
                                        spr80RA_Sheet1.Cells(RowIndex, 6).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmtOtherMode"
                                        spr80RA_Sheet1.Cells(RowIndex, 7).Text = Childnod.ChildNodes(j).InnerText
                                    Case "DonationAmt"
                                        spr80RA_Sheet1.Cells(RowIndex, 8).Text = Childnod.ChildNodes(j).InnerText
                                    ' EligibleDonationAmt again closes a row, so the row count
                                    ' written to spr80RA equals the number of records that contain
                                    ' this element.
                                    Case "EligibleDonationAmt"
                                        spr80RA_Sheet1.Cells(RowIndex, 9).Text = Childnod.ChildNodes(j).InnerText
                                        RowIndex += 1
                                End Select
                            Next
                        End If
                End Select
            Next
            ' spr80RA_Change is called directly, once, after the rows are filled, in the same way
            ' spr80GGA_Change is called for the previous section.
            spr80RA_Change(Nothing, Nothing)
        End If
    End Sub
End Class
