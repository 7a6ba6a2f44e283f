' Copies the values of a loaded return XML into this form's combo boxes, masked text boxes and
' FarPoint Spread sheets. It walks each child of the PartA_GEN2 element and chooses what to fill
' by the child's name, with strVar removed from that name. It then fills the GST sheet from
' ScheduleGST. XmlDoc, nsmgr and strVar must be set before the import runs. Repeated elements go
' to successive sheet rows through counters that last for the whole walk. Runtime errors are
' suppressed throughout, so a malformed element leaves its target partly filled rather than
' stopping the import.
Imports System.Xml
Imports System.Xml.XPath
Partial Public Class frmITR5_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' A ComboBox despite its txt prefix; the import sets its Text directly, so the XML value shows
    ''' even when it matches none of the list items.
    ''' </summary>
    Friend WithEvents txtAuditorName As System.Windows.Forms.ComboBox
    ''' <summary>
    ''' Grid that receives one row per AuditDetails element; its sheet is reached through
    ''' sprAuditSec_Sheet1.
    ''' </summary>
    Friend WithEvents sprAuditSec As FarPoint.Win.Spread.FpSpread
    Friend WithEvents sprAuditSec_Sheet1 As FarPoint.Win.Spread.SheetView

    ''' <summary>
    ''' Fills the form from PartA_GEN2 and ScheduleGST. Every value is assigned over whatever the
    ''' controls already held, and sheets are never cleared first, so rows left from earlier data
    ''' past the imported ones remain.
    ''' </summary>
    Private Sub ImportPartA_GEN2()
        ' Any failure moves on to the next statement. This covers a positional ChildNodes(n) that
        ' is absent, a CDate on text that is not a date, or a null node. The affected cell or
        ' control keeps its previous content.
        On Error Resume Next
        ' Starts at -1 because it is incremented before the first member row is written, so the
        ' first PartnerOrMemberInfo lands in row 0.
        Dim MemberRefNo As Int16 = -1
        ' i, y and m are the next free rows in the audit-section, audit-report and member-change
        ' sheets; each starts at 0.
        Dim i As Integer = 0
        Dim y As Integer = 0
        Dim m As Integer = 0
        Dim RootNode As XmlNode
        ' If PartA_GEN2 is missing, the whole first block is skipped, but the GST import below
        ' still runs.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN2", nsmgr)
        If RootNode Is Nothing Then
        Else
            If RootNode.HasChildNodes Then
                For v As Integer = 0 To RootNode.ChildNodes.Count - 1
                    Dim ChildRootNode As XmlNode = RootNode.ChildNodes(v)
                    If ChildRootNode Is Nothing Then
                    Else
                        ' The names in the Case labels are compared with strVar removed, so
                        ' prefixed and unprefixed element names both match; unknown names fall
                        ' through and are ignored.
                        Select Case ChildRootNode.Name.Replace(strVar, "")
                            Case "LiableSec44AAflg"
                                ' Only the exact text "Y" gives Yes; anything else, including
                                ' empty text, gives No.
                                If ChildRootNode.InnerText = "Y" Then
                                    cboSec44AAYesNo.Text = "Yes"
                                Else
                                    cboSec44AAYesNo.Text = "No"
                                End If
                            Case "LiableSec44ABflg"
                                If ChildRootNode.InnerText = "Y" Then
                                    cboSec44ABabYesNo.Text = "Yes"
                                Else
                                    cboSec44ABabYesNo.Text = "No"
                                End If
                            Case "AuditedByAccountantFlg"
                                If ChildRootNode.InnerText = "Y" Then
                                    cboAccountant.Text = "Yes"
                                Else
                                    cboAccountant.Text = "No"
                                End If
                            ' Only the named children inside AuditInfo are read, in any order.
                            ' Dates are reformatted to dd/MM/yyyy only when IsDate accepts them;
                            ' otherwise the masked box is left as it was.
                            Case "AuditInfo"
                                If ChildRootNode.HasChildNodes Then
                                    Dim xchildRootNode As XmlNode
                                    For ii As Integer = 0 To ChildRootNode.ChildNodes.Count - 1
                                        xchildRootNode = ChildRootNode.ChildNodes(ii)
                                        If xchildRootNode Is Nothing Then
                                        Else
                                            Select Case xchildRootNode.Name.Replace(strVar, "")
                                                Case "AuditReportFurnishDate"
                                                    If IsDate(xchildRootNode.InnerText) Then
                                                        mskFurnishingDate.Text = Format(CDate(xchildRootNode.InnerText), "dd/MM/yyyy")
                                                    End If
                                                Case "AuditorName"
                                                    txtAuditorName.Text = xchildRootNode.InnerText
                                                Case "AuditorMemNo"
                                                    txtAuditorMembershipNo.Text = xchildRootNode.InnerText
                                                Case "AudFrmName"
                                                    txtAuditorNameProprietorshipFirm.Text = xchildRootNode.InnerText
                                                Case "AudFrmPAN"
                                                    mskAuditorPAN.Text = xchildRootNode.InnerText
                                                Case "AudFrmRegNo"
                                                    txtAuditFirmRegNo.Text = xchildRootNode.InnerText
                                                Case "AuditDate"
                                                    If IsDate(xchildRootNode.InnerText) Then
                                                        mskDateofAuditReport1.Text = Format(CDate(xchildRootNode.InnerText), "dd/MM/yyyy")
                                                    End If
                                            End Select
                                        End If
                                    Next
                                End If
                            Case "LiableSec92Eflg"
                                ' IIf yields 1 or 0, which converts to True or False for Checked.
                                chk92E.Checked = IIf(ChildRootNode.InnerText = "Y", 1, 0)
                            Case "AuditDetails92E"
                                If ChildRootNode.InnerText <> "" Then
                                    ' No IsDate guard here: non-empty text that is not a date
                                    ' raises an error, which is skipped, leaving msk92E unchanged.
                                    msk92E.Text = Format(CDate(ChildRootNode.InnerText), "dd/MM/yyyy")
                                End If
                            Case "AuditDetails"
                                ' Grows the sheet whenever row i is the last row, so an empty row
                                ' always follows the data. For example, with RowCount 2, i=1 gives
                                ' 1 >= 1, so RowCount becomes 3 before row 1 is written.
                                If i >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                                ' Reads the first two children by position: a section value in
                                ' column 0 and a date in column 1.
                                sprAuditSec_Sheet1.Cells(i, 0).Text = ChildRootNode.ChildNodes(0).InnerText
                                If IsDate(ChildRootNode.ChildNodes(1).InnerText) Then sprAuditSec_Sheet1.Cells(i, 1).Text = Format(CDate(ChildRootNode.ChildNodes(1).InnerText), "dd/MM/yyyy")
                                ' Set to Yes as soon as any audit-section row holds data.
                                If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then cbo92E.Text = "Yes"
                                i = i + 1

                            Case "AuditReportDetails"
                                If ChildRootNode.HasChildNodes Then
                                    Dim xchildRootNode As XmlNode
                                    For ii As Integer = 0 To ChildRootNode.ChildNodes.Count - 1
                                        xchildRootNode = ChildRootNode.ChildNodes(ii)
                                        If xchildRootNode Is Nothing Then
                                        Else
                                            Select Case xchildRootNode.Name.Replace(strVar, "")
                                                Case "AuditReportAct"
                                                    ' Columns are fixed by field: act 0, section 1, date
                                                    ' 2, other act 3. No rows are added here, so the
                                                    ' sheet must already have enough rows for every
                                                    ' AuditReportDetails element.
                                                    sprAuditReport_Sheet1.Cells(y, 0).Value = xchildRootNode.InnerText
                                                Case "AuditReportActOthers"
                                                    sprAuditReport_Sheet1.Cells(y, 3).Value = xchildRootNode.InnerText
                                                Case "AuditReportSection"
                                                    sprAuditReport_Sheet1.Cells(y, 1).Value = xchildRootNode.InnerText
                                                Case "AuditReportDate"
                                                    If IsDate(xchildRootNode.InnerText) Then sprAuditReport_Sheet1.Cells(y, 2).Value = Format(CDate(xchildRootNode.InnerText), "dd/MM/yyyy")
                                            End Select
                                        End If
                                    Next
                                    ' Moves to the next row only for an element that had children;
                                    ' an empty element uses no row.
                                    y = y + 1
                                End If

                            Case "PrevYrMemPartChange"
                                If ChildRootNode.InnerText = "Y" Then
                                    cboMemberChange.Text = "Yes"
                                Else
                                    cboMemberChange.Text = "No"
                                End If

                            Case "PrevYrMemPart"
                                If ChildRootNode.HasChildNodes Then
                                    Dim xchildRootNode As XmlNode
                                    For ii As Short = 0 To ChildRootNode.ChildNodes.Count - 1
                                        ' Uses the same rule as the audit-section sheet: whenever
                                        ' row m is the last row, one row is added before writing.
                                        If m >= sprManagingCompany_Sheet1.RowCount - 1 Then sprManagingCompany_Sheet1.RowCount += 1
                                        xchildRootNode = ChildRootNode.ChildNodes(ii)
                                        ' Each member-change child is read by position: name 0,
                                        ' change code 1, date 2, and a fourth value in column 3.
                                        sprManagingCompany_Sheet1.Cells(m, 0).Text = xchildRootNode.ChildNodes(0).InnerText
                                        ' Only ADM and RET are translated; any other code leaves
                                        ' column 1 as it was.
                                        If xchildRootNode.ChildNodes(1).InnerText = "ADM" Then
                                            sprManagingCompany_Sheet1.Cells(m, 1).Text = "Admitted"
                                        Else
                                            If xchildRootNode.ChildNodes(1).InnerText = "RET" Then
                                                sprManagingCompany_Sheet1.Cells(m, 1).Text = "Retired"
                                            End If
                                        End If
                                        ' An invalid or missing date clears column 2 rather than
                                        ' keeping an old value.
                                        If IsDate(xchildRootNode.ChildNodes(2).InnerText) Then
                                            sprManagingCompany_Sheet1.Cells(m, 2).Text = CDate(xchildRootNode.ChildNodes(2).InnerText).ToString("dd/MM/yyyy")
                                        Else
                                            sprManagingCompany_Sheet1.Cells(m, 2).Text = ""
                                        End If
                                        sprManagingCompany_Sheet1.Cells(m, 3).Text = xchildRootNode.ChildNodes(3).InnerText
                                        m = m + 1
                                    Next
                                End If

                            Case "PartnerOrMemberInfo"
                                ' The check runs before the increment. For example, with RowCount
                                ' 3, members go to rows 0, 1 and 2 without growth. At the fourth
                                ' member, 2 >= 2 grows RowCount to 4 and the member goes to row 3.
                                If MemberRefNo >= sprMemberInfo_Sheet1.RowCount - 1 Then sprMemberInfo_Sheet1.RowCount += 1
                                If ChildRootNode.HasChildNodes Then
                                    ' Only a member element with children takes a row; an empty
                                    ' one can still grow the sheet above but writes nothing.
                                    MemberRefNo += 1
                                    For c As Integer = 0 To ChildRootNode.ChildNodes.Count - 1
                                        If Not ChildRootNode.ChildNodes(c) Is Nothing Then
                                            Select Case ChildRootNode.ChildNodes(c).Name.Replace(strVar, "")
                                                Case "PartnerForeignCompFlg"
                                                    ' This flag is compared with "YES", whereas the
                                                    ' other flags in this method use "Y". The three
                                                    ' form-level combos are overwritten by every member,
                                                    ' so the last member's value remains.
                                                    If ChildRootNode.ChildNodes(c).InnerText = "YES" Then
                                                        cboForeignCompany.Text = "Yes"
                                                    Else
                                                        cboForeignCompany.Text = "No"
                                                    End If
                                                Case "PercentageOfShareForeignComp"
                                                    mskShareAOP.Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "TotIncFrmMemberOfAop"
                                                    If ChildRootNode.ChildNodes(c).InnerText = "Y" Then
                                                        cboIncFrmMemberOfAop.Text = "Yes"
                                                    Else
                                                        cboIncFrmMemberOfAop.Text = "No"
                                                    End If
                                                Case "PartnerOrMemberName"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 0).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "AddressDetail"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 1).Text = ChildRootNode.ChildNodes(c).ChildNodes(0).InnerText
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 2).Text = ChildRootNode.ChildNodes(c).ChildNodes(1).InnerText
                                                    ' The state column holds the XML state value after
                                                    ' DecodeState; the address children are read by
                                                    ' position 0 to 3.
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 3).Text = DecodeState(ChildRootNode.ChildNodes(c).ChildNodes(2).InnerText)
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 4).Text = ChildRootNode.ChildNodes(c).ChildNodes(3).InnerText
                                                Case "AddressDetailWithZipCode"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 1).Text = ChildRootNode.ChildNodes(c).ChildNodes(0).InnerText
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 2).Text = ChildRootNode.ChildNodes(c).ChildNodes(1).InnerText
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 3).Text = DecodeState(ChildRootNode.ChildNodes(c).ChildNodes(2).InnerText)
                                                    ' Column 12 becomes the country name, a hyphen and
                                                    ' the code. A later CountryCode element for the same
                                                    ' member replaces this text with the bare code.
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 12).Text = GetCountryName(ChildRootNode.ChildNodes(c).ChildNodes(3).InnerText) & "-" & ChildRootNode.ChildNodes(c).ChildNodes(3).InnerText
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 4).Text = ChildRootNode.ChildNodes(c).ChildNodes(4).InnerText
                                                Case "SharePercentage"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 5).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "PAN"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 6).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "AadhaarCardNo"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 11).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "LLPIdentificationNo"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 7).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "Status"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 8).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "RateOfInterest"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 9).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "RemunerationPaid"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 10).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "CountryCode"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 12).Text = ChildRootNode.ChildNodes(c).InnerText
                                                Case "ZipCode"
                                                    sprMemberInfo_Sheet1.Cells(MemberRefNo, 13).Text = ChildRootNode.ChildNodes(c).InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                                ' Calls the member sheet's change handler directly, with no sender
                                ' or arguments, once per PartnerOrMemberInfo element, so whatever
                                ' it computes reflects the rows filled so far.
                                sprMemberInfo_Change(Nothing, Nothing)

                            Case "PvtDiscretioneryTrust"
                                ' The seven children are read by position and each becomes Yes or
                                ' No in column 1. Children 0 to 2 go to rows 0 to 2.
                                sprSec160_Sheet1.Cells(0, 1).Text = IIf(ChildRootNode.ChildNodes(0).InnerText = "Y", "Yes", "No")
                                sprSec160_Sheet1.Cells(1, 1).Text = IIf(ChildRootNode.ChildNodes(1).InnerText = "Y", "Yes", "No")
                                sprSec160_Sheet1.Cells(2, 1).Text = IIf(ChildRootNode.ChildNodes(2).InnerText = "Y", "Yes", "No")
                                ' Row 3 is skipped: children 3 to 6 go to rows 4 to 7.
                                sprSec160_Sheet1.Cells(4, 1).Text = IIf(ChildRootNode.ChildNodes(3).InnerText = "Y", "Yes", "No")
                                sprSec160_Sheet1.Cells(5, 1).Text = IIf(ChildRootNode.ChildNodes(4).InnerText = "Y", "Yes", "No")
                                sprSec160_Sheet1.Cells(6, 1).Text = IIf(ChildRootNode.ChildNodes(5).InnerText = "Y", "Yes", "No")
                                sprSec160_Sheet1.Cells(7, 1).Text = IIf(ChildRootNode.ChildNodes(6).InnerText = "Y", "Yes", "No")

                            Case "NatOfBus"
                                If ChildRootNode.HasChildNodes Then
                                    ' The sheet is resized only for more than five entries; with
                                    ' five or fewer, the existing row count stays, and so do any
                                    ' extra old rows.
                                    If ChildRootNode.ChildNodes.Count > 5 Then sprBusinessActivity_Sheet1.RowCount = ChildRootNode.ChildNodes.Count

                                    ' The row index is the child's position among all children of
                                    ' NatOfBus, so a child with another name leaves its row
                                    ' untouched.
                                    For iP As Integer = 0 To ChildRootNode.ChildNodes.Count - 1
                                        If Not ChildRootNode.ChildNodes(iP) Is Nothing Then
                                            Select Case ChildRootNode.ChildNodes(iP).Name.Replace(strVar, "")
                                                Case "NatureOfBusiness"
                                                    sprBusinessActivity_Sheet1.Cells(iP, 0).Text = ChildRootNode.ChildNodes(iP).ChildNodes(0).InnerText
                                                    ' XmlNodeList returns Nothing for an index past the
                                                    ' end, so the second and third values are optional.
                                                    ' A missing first value raises an error, which is
                                                    ' skipped.
                                                    If ChildRootNode.ChildNodes(iP).ChildNodes(1) IsNot Nothing Then sprBusinessActivity_Sheet1.Cells(iP, 1).Text = ChildRootNode.ChildNodes(iP).ChildNodes(1).InnerText
                                                    If ChildRootNode.ChildNodes(iP).ChildNodes(2) IsNot Nothing Then sprBusinessActivity_Sheet1.Cells(iP, 2).Text = ChildRootNode.ChildNodes(iP).ChildNodes(2).InnerText
                                            End Select
                                        End If
                                    Next
                                End If
                        End Select
                    End If
                Next
            End If
        End If

        ' This runs whether or not PartA_GEN2 was found; without ScheduleGST the method ends here.
        RootNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleGST", nsmgr)
        If RootNode Is Nothing Then Exit Sub
        If RootNode.HasChildNodes Then
            Dim ChildNode As XmlNode
            ' Each ScheduleGST child fills row j. Fields are matched by name within the entry, so
            ' their order does not matter.
            For j As Int16 = 0 To RootNode.ChildNodes.Count - 1
                ChildNode = RootNode.ChildNodes(j)
                If ChildNode.HasChildNodes Then
                    For m1 As Integer = 0 To ChildNode.ChildNodes.Count - 1
                        ' This check is made for every field rather than once per entry, and it
                        ' compares against NonEmptyRowCount. For example, on an empty sheet, entry
                        ' 0 with two fields: the first field gives 0 >= -1 and adds a row, the
                        ' GSTIN makes one row non-empty, and the second field gives 0 >= 0 and
                        ' adds another.
                        If j >= sprGST_Sheet1.NonEmptyRowCount - 1 Then sprGST_Sheet1.RowCount += 1
                        Select Case ChildNode.ChildNodes(m1).Name.Replace(strVar, "")
                            Case "GSTINNo"
                                sprGST_Sheet1.Cells(j, 0).Text = ChildNode.ChildNodes(m1).InnerText
                            Case "AmtTurnGrossRcptGSTIN"
                                ' Assigned through Value rather than Text, so the cell's own type
                                ' decides how the amount is stored and shown.
                                sprGST_Sheet1.Cells(j, 1).Value = ChildNode.ChildNodes(m1).InnerText
                        End Select
                    Next
                End If
            Next
        End If
    End Sub
End Class
