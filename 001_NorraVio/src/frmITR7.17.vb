' Copies values from one section of a loaded XML document into this form's combo boxes, text
' boxes, a check box and several grid sheets. The single method finds the section with an XPath
' search anywhere in the document, then walks its direct children and dispatches on each child's
' name with the prefix in strVar removed. Flags holding "Y" become "Yes" or a checked box, and
' other values mostly become "No". Dates are re-parsed and written as day-month-year text.
' Repeating elements fill successive rows through counters that start at zero on every call, and
' the caller must supply a namespace manager that resolves whatever prefix the XPath uses.
Imports System.Xml
Imports System.Data.OleDb
Imports Microsoft.Office.Interop

Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Produces no value and works only through side effects on the form's controls. strVar is
    ''' joined to RootNodeName to build the search path and is stripped from every child name before
    ''' matching, so it works as the element prefix. With a prefix P, an element named P &amp;
    ''' "FirstReturnFlag" reaches the FirstReturnFlag case. A name without P is matched unchanged.
    ''' Nested groups are read by index through ChildNodes, so positional fields depend on element
    ''' order in the document.
    ''' </summary>
    Private Sub ImportPartA_AuditInfo(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim i As Integer = 0
        ' b, c, d and e are the row counters for the member, other-act audit, audit-details and
        ' annual-receipt sheets, and add and dev are loop indexes. As locals they are 0 at the
        ' start of each call. Each import therefore writes from row 0 and overwrites existing rows
        ' instead of appending after them.
        Dim b, c, d, e, add, dev As Integer
        Dim rowIndex As Integer
        Dim node As XmlNode
        ' The leading "//" matches descendants at any depth. SelectSingleNode returns the first
        ' match in document order, so a second section with the same name is ignored.
        node = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, the method returns without touching any control, so values
        ' already on the form stay as they were.
        If node Is Nothing Then Return
        Dim child As XmlNode
        If node.HasChildNodes Then
            ' Only direct children of the section are visited, and each is handled independently.
            ' Their sibling order therefore decides the row order in the member, audit and
            ' other-act sheets.
            For i = 0 To node.ChildNodes.Count - 1
                child = node.ChildNodes(i)
                If Not child Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one, and the rest must equal a Case string exactly. Nodes whose names match
                    ' no Case, such as comments or unknown elements, are passed over without
                    ' effect.
                    Select Case child.Name.Replace(strVar, "")
                        ' This container holds two kinds of children: simple flags mapped straight
                        ' to fixed cells, and groups whose own children are mapped the same way.
                        ' The loop variables a and z and the nodes cNode and gcNode are declared
                        ' inside this case, so they are scoped to this block.
                        Case "OtherDetailsFor7"
                            Dim a As Integer
                            Dim cNode As XmlNode
                            Dim z As Integer
                            Dim gcNode As XmlNode
                            If child.HasChildNodes Then
                                ' a walks the container's children, and each inner Select decides
                                ' which fixed control or cell the value feeds.
                                For a = 0 To child.ChildNodes.Count - 1
                                    cNode = child.ChildNodes(a)
                                    If Not cNode Is Nothing Then
                                        Select Case cNode.Name.Replace(strVar, "")
                                            ' This group feeds the public-utility, commercial and
                                            ' annual-receipt combo boxes and the two percentage
                                            ' text boxes, and appends rows to the receipt sheet.
                                            ' Within each group loop, cNode.ChildNodes(z) is the
                                            ' same node as gcNode.
                                            Case "OtherDetailsUs2_15"
                                                If cNode.HasChildNodes Then
                                                    For z = 0 To cNode.ChildNodes.Count - 1
                                                        gcNode = cNode.ChildNodes(z)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            Case "CharitablePurposeOfGeneralPublic"
                                                                ' This is a three-way mapping: "Y" shows "Yes", "N"
                                                                ' shows "No", and any other text, including an empty
                                                                ' element, shows "NA". It is the only flag in the
                                                                ' method with a third state.
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    cboPublicUtility.Text = "Yes"
                                                                ElseIf cNode.ChildNodes(z).InnerText = "N" Then
                                                                    cboPublicUtility.Text = "No"
                                                                Else
                                                                    cboPublicUtility.Text = "NA"
                                                                End If
                                                            Case "ActivityNature2_15"
                                                                ' Only an exact "Y" gives "Yes"; lower-case "y" or
                                                                ' empty text shows "No".
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    cboCommercial.Text = "Yes"
                                                                Else
                                                                    cboCommercial.Text = "No"
                                                                End If
                                                            Case "PercntNatureOfTrade"
                                                                ' The percentage is copied as raw text, without
                                                                ' numeric parsing or range checks.
                                                                txtPercntNatOfTrade.Text = cNode.ChildNodes(z).InnerText
                                                            Case "ActivityRendering2_15"
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    cboAnnualReceipt.Text = "Yes"
                                                                Else
                                                                    cboAnnualReceipt.Text = "No"
                                                                End If
                                                            Case "PercntAnyTrade"
                                                                txtPercntAnyTrade.Text = cNode.ChildNodes(z).InnerText
                                                            Case "AggAnnualRecptsofInst"
                                                                ' e counts receipt rows, and when e reaches RowCount
                                                                ' the sheet gains exactly one row. For example, with
                                                                ' a two-row sheet and three receipt elements, rows 0
                                                                ' and 1 are reused and a third row is added before
                                                                ' the third write.
                                                                If e > sprOtherDetailB1_Sheet1.RowCount - 1 Then
                                                                    sprOtherDetailB1_Sheet1.RowCount = sprOtherDetailB1_Sheet1.RowCount + 1
                                                                End If
                                                                ' The fields are mapped by position: the element's
                                                                ' first child goes to column 0 and its second to
                                                                ' column 1. Their names are not checked, so the two
                                                                ' values must appear in that order.
                                                                sprOtherDetailB1_Sheet1.Cells(e, 0).Text = cNode.ChildNodes(z).ChildNodes(0).InnerText
                                                                sprOtherDetailB1_Sheet1.Cells(e, 1).Text = cNode.ChildNodes(z).ChildNodes(1).InnerText
                                                                e = e + 1
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows of sprDetails_Sheet1 column 2 form a fixed
                                            ' layout. Rows 0–2 hold this approval group and rows
                                            ' 3–7 hold change and fresh-registration data. Rows
                                            ' 8–10 hold the 13A group, 11–13 the ET group, 14–18
                                            ' the FC group and 19–21 the SEBI group. Rows 22 and
                                            ' 23 hold the last two flags.
                                            Case "OtherDetailsUs80G"
                                                If cNode.HasChildNodes Then
                                                    For z = 0 To cNode.ChildNodes.Count - 1
                                                        gcNode = cNode.ChildNodes(z)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            ' This uses the same rule as the other flags: exact
                                                            ' "Y" gives "Yes" and anything else gives "No".
                                                            Case "ApprovalUs80G"
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    sprDetails_Sheet1.Cells(0, 2).Text = "Yes"
                                                                Else
                                                                    sprDetails_Sheet1.Cells(0, 2).Text = "No"
                                                                End If
                                                            Case "ApprovalNo"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(1, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                            ' CDate parses the text using the current culture
                                                            ' and raises InvalidCastException when it cannot
                                                            ' convert it. There is no IsDate guard in this
                                                            ' group, so a malformed date stops the import at
                                                            ' this point. The output uses dashes, day first.
                                                            Case "DateOfApproval"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(2, 2).Text = Format(CDate(cNode.ChildNodes(z).InnerText), "dd-MM-yyyy")
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' This flag sits directly under the container, so its
                                            ' own InnerText is read rather than a grandchild's.
                                            Case "ChangeInActivitiesDuringYr"
                                                If cNode.InnerText = "Y" Then
                                                    sprDetails_Sheet1.Cells(3, 2).Text = "Yes"
                                                Else
                                                    sprDetails_Sheet1.Cells(3, 2).Text = "No"
                                                End If
                                            ' This date is written with slashes ("dd/MM/yyyy"), so
                                            ' rows 4 and 7 use a different separator from the
                                            ' dash-formatted dates in rows 2, 13, 16 and 21. It is
                                            ' also converted with CDate without an IsDate check.
                                            Case "DateOfChange"
                                                If cNode.InnerText IsNot Nothing Then
                                                    sprDetails_Sheet1.Cells(4, 2).Text = Format(CDate(cNode.InnerText), "dd/MM/yyyy")
                                                End If
                                            ' Rows 5 and 6 are two independent flags; each uses
                                            ' the exact-"Y" rule.
                                            Case "FreshRegSec12A"
                                                If cNode.InnerText = "Y" Then
                                                    sprDetails_Sheet1.Cells(5, 2).Text = "Yes"
                                                Else
                                                    sprDetails_Sheet1.Cells(5, 2).Text = "No"
                                                End If
                                            Case "FreshRegGrantedUs12AA"
                                                If cNode.InnerText = "Y" Then
                                                    sprDetails_Sheet1.Cells(6, 2).Text = "Yes"
                                                Else
                                                    sprDetails_Sheet1.Cells(6, 2).Text = "No"
                                                End If
                                            ' Row 7 pairs with the flag in row 6 but is filled
                                            ' whenever the element is present, whatever that flag
                                            ' says.
                                            Case "DateOfFreshReg"
                                                If cNode.InnerText IsNot Nothing Then
                                                    sprDetails_Sheet1.Cells(7, 2).Text = Format(CDate(cNode.InnerText), "dd/MM/yyyy")
                                                End If
                                            ' This group fills rows 8–10 with the same flag and
                                            ' copy rules as the other groups.
                                            Case "OtherDetailsUs13A"
                                                If cNode.HasChildNodes Then
                                                    For z = 0 To cNode.ChildNodes.Count - 1
                                                        gcNode = cNode.ChildNodes(z)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            ' The political-party flag in row 8 and the
                                                            ' registration flag in row 9 are mapped separately.
                                                            ' The number in row 10 is copied regardless of
                                                            ' either flag.
                                                            Case "PoliticalSection13A"
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    sprDetails_Sheet1.Cells(8, 2).Text = "Yes"
                                                                Else
                                                                    sprDetails_Sheet1.Cells(8, 2).Text = "No"
                                                                End If
                                                            Case "RegisteredFlag"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                        sprDetails_Sheet1.Cells(9, 2).Text = "Yes"
                                                                    Else
                                                                        sprDetails_Sheet1.Cells(9, 2).Text = "No"
                                                                    End If
                                                                End If
                                                            Case "RegistrationNoUs29A"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(10, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' ApprovalNo and DateOfApproval also occur under
                                            ' OtherDetailsUs80G. Each group has its own inner
                                            ' Select, so here they land in rows 12–13 and there in
                                            ' rows 1–2.
                                            Case "OtherDetailsET"
                                                If cNode.HasChildNodes Then
                                                    For z = 0 To cNode.ChildNodes.Count - 1
                                                        gcNode = cNode.ChildNodes(z)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            Case "ElectoralTrustFlag"
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    sprDetails_Sheet1.Cells(11, 2).Text = "Yes"
                                                                Else
                                                                    sprDetails_Sheet1.Cells(11, 2).Text = "No"
                                                                End If
                                                            ' This is copied as text exactly as in the 80G
                                                            ' group, only to a different row.
                                                            Case "ApprovalNo"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(12, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                            Case "DateOfApproval"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(13, 2).Text = Format(CDate(cNode.ChildNodes(z).InnerText), "dd-MM-yyyy")
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' This group fills rows 14–18. The amount in row 17 is
                                            ' copied as text with no number formatting.
                                            Case "OtherDetailsFC"
                                                If cNode.HasChildNodes Then
                                                    For z = 0 To cNode.ChildNodes.Count - 1
                                                        gcNode = cNode.ChildNodes(z)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            Case "RegUnForeignContribution"
                                                                If cNode.ChildNodes(z).InnerText = "Y" Then
                                                                    sprDetails_Sheet1.Cells(14, 2).Text = "Yes"
                                                                Else
                                                                    sprDetails_Sheet1.Cells(14, 2).Text = "No"
                                                                End If
                                                            ' RegistrationNo and DateOfRegistration also appear
                                                            ' under OtherDetailsSEBI, where the same names go to
                                                            ' rows 20–21 instead of 15–16.
                                                            Case "RegistrationNo"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(15, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                            Case "DateOfRegistration"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(16, 2).Text = Format(CDate(cNode.ChildNodes(z).InnerText), "dd-MM-yyyy")
                                                                End If
                                                            ' The amount and the purpose text in rows 17 and 18
                                                            ' are copied verbatim.
                                                            Case "AmtReceivedFromOutSideIndia"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(17, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                            Case "PurposeOfReceivedAmt"
                                                                If cNode.ChildNodes(z) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(18, 2).Text = cNode.ChildNodes(z).InnerText
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                            ' Rows 22 and 23 follow the SEBI rows 19–21 in the
                                            ' sheet, whatever order the elements have in the
                                            ' document. Row numbers come from the layout, not from
                                            ' element order.
                                            Case "MarginalRateUs164"
                                                If cNode.InnerText = "Y" Then
                                                    sprDetails_Sheet1.Cells(22, 2).Text = "Yes"
                                                Else
                                                    sprDetails_Sheet1.Cells(22, 2).Text = "No"
                                                End If
                                            ' Like the other flags, any value other than "Y" shows
                                            ' "No".
                                            Case "FirstReturnFlag"
                                                If cNode.InnerText = "Y" Then
                                                    sprDetails_Sheet1.Cells(23, 2).Text = "Yes"
                                                Else
                                                    sprDetails_Sheet1.Cells(23, 2).Text = "No"
                                                End If
                                            ' Here the loop index k is a Short and the upper bound
                                            ' is converted with CShort. Otherwise the group
                                            ' follows the same pattern as FC, filling rows 19–21.
                                            Case "OtherDetailsSEBI"
                                                If cNode.HasChildNodes Then
                                                    Dim k As Short
                                                    For k = 0 To CShort(cNode.ChildNodes.Count - 1)
                                                        gcNode = cNode.ChildNodes(k)
                                                        Select Case gcNode.Name.Replace(strVar, "")
                                                            Case "RegWithSEBI"
                                                                If cNode.ChildNodes(k).InnerText = "Y" Then
                                                                    sprDetails_Sheet1.Cells(19, 2).Text = "Yes"
                                                                Else
                                                                    sprDetails_Sheet1.Cells(19, 2).Text = "No"
                                                                End If
                                                            ' The date below uses CDate without a guard, with
                                                            ' the same failure behaviour as the other unguarded
                                                            ' dates.
                                                            Case "RegistrationNo"
                                                                If cNode.ChildNodes(k) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(20, 2).Text = cNode.ChildNodes(k).InnerText
                                                                End If
                                                            Case "DateOfRegistration"
                                                                If cNode.ChildNodes(k) IsNot Nothing Then
                                                                    sprDetails_Sheet1.Cells(21, 2).Text = Format(CDate(cNode.ChildNodes(k).InnerText), "dd-MM-yyyy")
                                                                End If
                                                        End Select
                                                    Next
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                        ' The If expression gives True only for "Y", so the box is cleared for any
                        ' other value.
                        Case "LiableSec92Eflg"
                            chk92E.Checked = If(child.InnerText = "Y", True, False)
                        ' Each AuditDetails92E element fills one row of sprAuditDetails_Sheet1,
                        ' labelled "92E" in column 0. It shares counter d with AuditDetails, so
                        ' both kinds interleave in document order. For example, one 92E element
                        ' followed by two AuditDetails elements fills rows 0, 1 and 2.
                        Case "AuditDetails92E"
                            ' The sheet grows by one row once d equals RowCount. This check runs
                            ' before the children are examined.
                            If d > sprAuditDetails_Sheet1.RowCount - 1 Then
                                sprAuditDetails_Sheet1.RowCount = sprAuditDetails_Sheet1.RowCount + 1
                            End If
                            If child.HasChildNodes Then
                                sprAuditDetails_Sheet1.Cells(d, 0).Text = "92E"
                                For add = 0 To child.ChildNodes.Count - 1
                                    Dim gcNode As XmlNode = child.ChildNodes(add)
                                    If Not gcNode Is Nothing Then
                                        Select Case gcNode.Name.Replace(strVar, "")
                                            Case "DateOfAudit"
                                                ' Date columns 1, 6 and 7 here use CDate without
                                                ' IsDate, so non-date text raises an error. The
                                                ' AuditDetails branch guards the same columns and
                                                ' leaves the cell unchanged instead.
                                                sprAuditDetails_Sheet1.Cells(d, 1).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                            Case "AuditorName"
                                                sprAuditDetails_Sheet1.Cells(d, 2).Text = gcNode.InnerText
                                            Case "AuditorMemNo"
                                                sprAuditDetails_Sheet1.Cells(d, 3).Text = gcNode.InnerText
                                            Case "AudFrmName"
                                                sprAuditDetails_Sheet1.Cells(d, 4).Text = gcNode.InnerText
                                            Case "AudFrmPAN"
                                                sprAuditDetails_Sheet1.Cells(d, 5).Text = gcNode.InnerText
                                            Case "AuditDate"
                                                sprAuditDetails_Sheet1.Cells(d, 6).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                            Case "AuditReportFurnishDate"
                                                sprAuditDetails_Sheet1.Cells(d, 7).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                            Case "OtherSectionDesc"
                                                sprAuditDetails_Sheet1.Cells(d, 8).Text = gcNode.InnerText

                                        End Select
                                    End If
                                Next
                            End If
                            ' d advances even when the element had no children, so an empty
                            ' element leaves a blank or stale row in the sheet.
                            d = d + 1
                        ' Only "Y" sets the combo box text to "Yes"; every other value sets "No".
                        Case "LiableSec44ABflg"
                            cboAuditYesNo.Text = If(child.InnerText = "Y", "Yes", "No")
                        ' This fills the same columns 1–8 as the 92E rows, but column 0 comes from
                        ' the AuditedSection child. Without that child, column 0 keeps whatever
                        ' the row held before.
                        Case "AuditDetails"
                            ' This is the same one-row growth rule, using the shared counter d.
                            If d > sprAuditDetails_Sheet1.RowCount - 1 Then
                                sprAuditDetails_Sheet1.RowCount = sprAuditDetails_Sheet1.RowCount + 1
                            End If
                            If child.HasChildNodes Then
                                For rowIndex = 0 To child.ChildNodes.Count - 1
                                    Dim gcNode As XmlNode = child.ChildNodes(rowIndex)
                                    If Not gcNode Is Nothing Then
                                        Select Case gcNode.Name.Replace(strVar, "")
                                            Case "AuditedSection"
                                                sprAuditDetails_Sheet1.Cells(d, 0).Text = gcNode.InnerText
                                            Case "DateOfAudit"
                                                ' With this guard, an unparsable date leaves the
                                                ' cell as it was instead of raising an error.
                                                If IsDate(gcNode.InnerText) Then
                                                    sprAuditDetails_Sheet1.Cells(d, 1).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "AuditorName"
                                                sprAuditDetails_Sheet1.Cells(d, 2).Text = gcNode.InnerText
                                            Case "AuditorMemNo"
                                                sprAuditDetails_Sheet1.Cells(d, 3).Text = gcNode.InnerText
                                            Case "AudFrmName"
                                                sprAuditDetails_Sheet1.Cells(d, 4).Text = gcNode.InnerText
                                            Case "AudFrmPAN"
                                                sprAuditDetails_Sheet1.Cells(d, 5).Text = gcNode.InnerText
                                            Case "AuditDate"
                                                If IsDate(gcNode.InnerText) Then
                                                    sprAuditDetails_Sheet1.Cells(d, 6).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "AuditReportFurnishDate"
                                                If IsDate(gcNode.InnerText) Then
                                                    sprAuditDetails_Sheet1.Cells(d, 7).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "OtherSectionDesc"
                                                sprAuditDetails_Sheet1.Cells(d, 8).Text = gcNode.InnerText
                                        End Select
                                    End If
                                Next
                            End If
                            ' The counter advances unconditionally, which keeps later audit rows
                            ' in document order even after an empty element.
                            d = d + 1

                        ' Each element becomes one row of sprOtherAudit_Sheet1, with act in column
                        ' 0, section in column 1 and date in column 2. Counter c grows the sheet
                        ' the same way d does.
                        Case "LiableAnyOthThnINTActDetails"
                            If c > sprOtherAudit_Sheet1.RowCount - 1 Then
                                sprOtherAudit_Sheet1.RowCount = sprOtherAudit_Sheet1.RowCount + 1
                            End If
                            If child.HasChildNodes Then
                                Dim gcNode As XmlNode
                                Dim lclvar As Integer
                                For lclvar = 0 To child.ChildNodes.Count - 1
                                    gcNode = child.ChildNodes(lclvar)
                                    If Not gcNode Is Nothing Then
                                        Select Case gcNode.Name.Replace(strVar, "")
                                            Case "AuditedAct"
                                                sprOtherAudit_Sheet1.Cells(c, 0).Text = gcNode.InnerText
                                            Case "AuditedSection"
                                                sprOtherAudit_Sheet1.Cells(c, 1).Text = gcNode.InnerText
                                            Case "DateOfAudit"
                                                ' An invalid date is skipped here rather than
                                                ' raising, matching the AuditDetails branch.
                                                If IsDate(gcNode.InnerText) Then
                                                    sprOtherAudit_Sheet1.Cells(c, 2).Text = Format(CDate(gcNode.InnerText), "dd/MM/yyyy")
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                            ' c advances even when no child matched.
                            c = c + 1


                        ' Each member element fills sprMember_Sheet1 through counter b. Unlike the
                        ' other counters, b advances inside the child loop, only when a Status
                        ' child is read.
                        Case "PartnerOrMemberInfo"
                            ' The growth check uses b as it stands before this member's children
                            ' are read.
                            If b > sprMember_Sheet1.RowCount - 1 Then
                                sprMember_Sheet1.RowCount = sprMember_Sheet1.RowCount + 1
                            End If
                            If child.HasChildNodes Then
                                For dev = 0 To child.ChildNodes.Count - 1
                                    Dim gcNode As XmlNode = child.ChildNodes(dev)
                                    If Not gcNode Is Nothing Then
                                        Select Case gcNode.Name.Replace(strVar, "")
                                            Case "PartnerOrMemberName"
                                                ' Columns 0 and 5–8 take single values, while
                                                ' columns 1–4, 9 and 10 come from the address
                                                ' elements below.
                                                sprMember_Sheet1.Cells(b, 0).Text = gcNode.InnerText
                                            Case "AddressDetail"
                                                ' The address is mapped by position: children 0–3 go
                                                ' to columns 1, 2, 3 and 4, and the third child is
                                                ' passed through DecodeState. The element needs at
                                                ' least four children in that order.
                                                sprMember_Sheet1.Cells(b, 1).Text = gcNode.ChildNodes(0).InnerText
                                                sprMember_Sheet1.Cells(b, 2).Text = gcNode.ChildNodes(1).InnerText
                                                sprMember_Sheet1.Cells(b, 3).Text = DecodeState(gcNode.ChildNodes(2).InnerText)
                                                sprMember_Sheet1.Cells(b, 4).Text = gcNode.ChildNodes(3).InnerText
                                            ' Six children are mapped by position: 0→1, 1→2, 2→3
                                            ' via DecodeState, 3→9 via GetCountryName, 4→4 and
                                            ' 5→10. Both address forms write columns 1–4, so if a
                                            ' member has both, the later one wins there.
                                            Case "AddressDetailWithZipCode"
                                                sprMember_Sheet1.Cells(b, 1).Text = gcNode.ChildNodes(0).InnerText
                                                sprMember_Sheet1.Cells(b, 2).Text = gcNode.ChildNodes(1).InnerText
                                                sprMember_Sheet1.Cells(b, 3).Text = DecodeState(gcNode.ChildNodes(2).InnerText)
                                                ' The country goes to column 9 and the last child to
                                                ' column 10. The shorter address form leaves these
                                                ' columns untouched.
                                                sprMember_Sheet1.Cells(b, 9).Text = GetCountryName(gcNode.ChildNodes(3).InnerText)
                                                sprMember_Sheet1.Cells(b, 4).Text = gcNode.ChildNodes(4).InnerText
                                                sprMember_Sheet1.Cells(b, 10).Text = gcNode.ChildNodes(5).InnerText
                                            ' The share value is copied as text, with no sum or
                                            ' range check across members.
                                            Case "SharePercentage"
                                                sprMember_Sheet1.Cells(b, 5).Text = gcNode.InnerText
                                            Case "PAN"
                                                sprMember_Sheet1.Cells(b, 6).Text = gcNode.InnerText
                                            Case "AadhaarCardNo"
                                                sprMember_Sheet1.Cells(b, 7).Text = gcNode.InnerText
                                            ' Status is written to column 8 before the row moves
                                            ' on.
                                            Case "Status"
                                                sprMember_Sheet1.Cells(b, 8).Text = gcNode.InnerText
                                                ' Moving to the next row here makes Status the end
                                                ' of a member's row. With members A and B, A's
                                                ' fields fill row 0 up to A's Status, and B's fields
                                                ' then go to row 1. Any field after Status within A
                                                ' lands on row 1.
                                                b = b + 1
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
