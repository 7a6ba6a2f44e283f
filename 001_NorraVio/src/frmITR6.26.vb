' Loads one section of a saved return from XML back into this form's combo boxes, text boxes, a
' check box and several grid sheets. The routine finds a root element by an XPath built from a
' namespace prefix and a root name, then walks that root's direct children once, dispatching on
' each child's name with the prefix stripped. Flag elements set Yes/No combo boxes or a check box,
' and date elements are re-rendered as day/month/year. Repeating elements each fill the next row
' of their own sheet, tracked by separate row counters that grow the sheet as needed. Run-time
' errors on any statement are ignored, so a missing or malformed value leaves its control
' unchanged while loading continues.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the form from the first element named strVar plus RootNodeName found anywhere in
    ''' XmlDoc. strVar is both prepended in the XPath and removed from every child name before
    ''' matching, so with strVar "p:" a child named "p:AuditInfo" is matched as "AuditInfo". nsmgr
    ''' is passed to SelectSingleNode to resolve any prefix in that XPath. Nothing is returned; the
    ''' only outputs are the control and sheet values it writes.
    ''' </summary>
    Private Sub ImportPartA_GEN2For6(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' With On Error Resume Next, any statement that throws is skipped and the next one runs.
        ' This covers a failed CDate or CInt, or reading InnerText at a child position that does
        ' not exist, where ChildNodes.Item yields Nothing. One bad value therefore never aborts
        ' the import, and the affected cell or control keeps its earlier text.
        On Error Resume Next
        Dim objParentNode As XmlNode
        Dim objChildNode As XmlNode
        ' The leading // searches the whole document, and SelectSingleNode returns the first match
        ' in document order, so only the first such root element is read.
        objParentNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' If the root is absent, or the XPath cannot be evaluated, the form is left untouched.
        If objParentNode Is Nothing Then Exit Sub

        Dim objChildNodeSec3CA As XmlNode
        ' i, j, m, k, h and l are independent row cursors for sprAuditSec, sprAuditReport,
        ' sprBusiness, sprShareHolder, sprKeyPersons and sprOwnership respectively. Each starts at
        ' row 0 and advances by one per matching element, so repeated elements of the same name
        ' land in consecutive rows in document order.
        Dim i As Integer = 0
        Dim j As Integer = 0
        Dim m As Integer = 0
        Dim k As Integer = 0
        Dim h As Integer = 0
        Dim l As Integer = 0
        If objParentNode.HasChildNodes() Then
            ' Only direct children of the root are visited here; grouped sections are descended
            ' into explicitly in their own cases below.
            For Each objChildNode In objParentNode.ChildNodes
                If Not objChildNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one, before matching. Elements whose names are not listed below are ignored.
                    Select Case objChildNode.Name.Replace(strVar, "")
                        Case "LiableSec44AAflg"
                            ' Only the exact text "Y" gives Yes; "N", lowercase "y", empty text or
                            ' anything else gives No. The two liability flags that follow use the
                            ' same rule.
                            If objChildNode.InnerText = "Y" Then
                                cboSec44AAYesNo.Text = "Yes"
                            Else
                                cboSec44AAYesNo.Text = "No"
                            End If
                        Case "LiableSec44ABflg"
                            If objChildNode.InnerText = "Y" Then
                                cboSec44ABabYesNo.Text = "Yes"
                            Else
                                cboSec44ABabYesNo.Text = "No"
                            End If
                        Case "AuditedByAccountantFlg"
                            If objChildNode.InnerText = "Y" Then
                                cboAccountant.Text = "Yes"
                            Else
                                cboAccountant.Text = "No"
                            End If
                        Case "AuditInfo"
                            ' AuditInfo is a group whose children are matched by name, so their
                            ' order in the XML does not matter. Any child that is missing leaves
                            ' its text box as it was.
                            If objChildNode.HasChildNodes() Then
                                For Each objChildNodeSec3CA In objChildNode.ChildNodes
                                    If Not objChildNodeSec3CA Is Nothing Then
                                        Select Case objChildNodeSec3CA.Name.Replace(strVar, "")
                                            Case "AuditReportFurnishDate"
                                                ' IsDate guards the conversion, so text that cannot
                                                ' be read as a date leaves the masked box unchanged.
                                                ' A valid date is re-rendered as two-digit day,
                                                ' two-digit month and four-digit year separated by
                                                ' slashes. IsDate and CDate read the text under the
                                                ' current culture's date rules.
                                                If IsDate(objChildNodeSec3CA.InnerText) Then mskFurnishingDate.Text = CDate(objChildNodeSec3CA.InnerText).ToString("dd/MM/yyyy")
                                            Case "AuditorName"
                                                txtAuditorName.Text = objChildNodeSec3CA.InnerText
                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = objChildNodeSec3CA.InnerText
                                            Case "AudFrmRegNo"
                                                txtAuditFirmRegNo.Text = objChildNodeSec3CA.InnerText
                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = objChildNodeSec3CA.InnerText
                                            Case "AudFrmPAN"
                                                mskAuditorPAN.Text = objChildNodeSec3CA.InnerText
                                            Case "AuditDate"
                                                If IsDate(objChildNodeSec3CA.InnerText) Then mskDateofAuditReport1.Text = CDate(objChildNodeSec3CA.InnerText).ToString("dd/MM/yyyy")

                                        End Select
                                    End If
                                Next
                            End If
                        Case "LiableSec92Eflg"
                            ' Exact "Y" checks the box; any other text, including empty, clears
                            ' it.
                            chk92E.Checked = If(objChildNode.InnerText = "Y", True, False)
                        Case "AuditDetails92E"
                            ' This date is written with dashes and without an IsDate check.
                            ' Non-empty text that CDate cannot read raises an error that On Error
                            ' Resume Next skips, leaving msk92E as it was.
                            If objChildNode.InnerText <> "" Then msk92E.Text = Format(CDate(objChildNode.InnerText), "dd-MM-yyyy")

                        Case "AuditDetails"
                            ' An AuditDetails element with children sets cbo92E to Yes, and one
                            ' without children sets it to No. Each occurrence overwrites the combo
                            ' box, so the last AuditDetails element in the document decides its
                            ' value.
                            If objChildNode.HasChildNodes() Then
                                cbo92E.Text = "Yes"
                                Dim objChildNode92E As XmlNode
                                ' The sheet is kept one row longer than the row about to be
                                ' filled: when cursor i reaches the last row, one row is added
                                ' before writing. For example, with RowCount 3 and i = 2, the test
                                ' 2 >= 2 adds a row to make 4, so row 2 is filled and row 3 stays
                                ' empty. DirectCast to Integer has no effect on a value that is
                                ' already an Integer.
                                If DirectCast(i, Integer) >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "AuditedSection"
                                                sprAuditSec_Sheet1.Cells(i, 0).Text = objChildNode92E.InnerText
                                            Case "DateOfAudit"
                                                If IsDate(objChildNode92E.InnerText) Then sprAuditSec_Sheet1.Cells(i, 1).Text = CDate(objChildNode92E.InnerText).ToString("dd/MM/yyyy")

                                        End Select
                                    End If
                                Next
                                ' The cursor advances once per AuditDetails element, after all its
                                ' children are read, so AuditedSection and DateOfAudit of one
                                ' element share a row.
                                i += 1
                            Else
                                cbo92E.Text = "No"
                            End If
                        Case "AuditReportDetails"
                            If objChildNode.HasChildNodes() Then
                                Dim objChildNode92E As XmlNode
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    ' This check runs for every child but can add a row only on
                                    ' the first one. j does not change inside the loop, and once
                                    ' the sheet has grown the test is false.
                                    If DirectCast(j, Integer) >= sprAuditReport_Sheet1.RowCount - 1 Then sprAuditReport_Sheet1.RowCount += 1
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "AuditReportAct"
                                                sprAuditReport_Sheet1.Cells(j, 0).Text = objChildNode92E.InnerText
                                            Case "AuditReportSection"
                                                sprAuditReport_Sheet1.Cells(j, 1).Text = objChildNode92E.InnerText
                                            Case "AuditReportDate"
                                                If IsDate(objChildNode92E.InnerText) Then sprAuditReport_Sheet1.Cells(j, 2).Text = CDate(objChildNode92E.InnerText).ToString("dd/MM/yyyy")

                                        End Select
                                    End If
                                Next
                                ' j advances once per AuditReportDetails element, so each
                                ' element's act, section and date fill one row in columns 0, 1 and
                                ' 2.
                                j += 1
                            End If
                        Case "HoldingStatus"
                            If objChildNode.HasChildNodes() Then
                                Dim objChildNode92E As XmlNode
                                ' lngrow is one row cursor for sprHoldingStatus, shared by holding
                                ' and subsidiary entries. Both kinds therefore interleave in a
                                ' single sheet in document order, and column 0 records which kind
                                ' each row is. The cursor is local to this HoldingStatus element
                                ' and restarts at 0 for each one.
                                Dim lngrow As Integer = 0
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "NatOfCompFlg"
                                                If objChildNode92E.InnerText <> "" Then
                                                    ' The flag text is a 1-based number mapped to the
                                                    ' 0-based combo index, so "1" selects the first item
                                                    ' and "3" the third. Text that CInt cannot convert
                                                    ' throws and is skipped. An index beyond the list
                                                    ' makes the SelectedIndex assignment throw, and that
                                                    ' is skipped too.
                                                    cboHoldingStatus.SelectedIndex = CInt(objChildNode92E.InnerText) - 1
                                                End If
                                            Case "HoldingCompDetail"
                                                ' The sheet grows by the same one-spare-row rule as
                                                ' the other sheets before any cell of this row is
                                                ' written.
                                                If lngrow >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                                                If objChildNode92E.HasChildNodes() Then
                                                    ' Each child of HoldingCompDetail is an entry whose
                                                    ' own children are matched by name below. All
                                                    ' entries inside one HoldingCompDetail write to the
                                                    ' same row, lngrow, which advances only once the
                                                    ' whole element has been read.
                                                    For intLoop92E As Integer = 0 To objChildNode92E.ChildNodes.Count - 1
                                                        If Not objChildNode92E.ChildNodes.Item(intLoop92E) Is Nothing Then
                                                            If objChildNode92E.ChildNodes.Item(intLoop92E).HasChildNodes() Then
                                                                For intLoop92F As Integer = 0 To objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Count - 1

                                                                    ' Grandchild names are stripped of strVar as well,
                                                                    ' so the case labels match unprefixed names.
                                                                    Select Case objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            ' An entry whose CompName text is empty writes
                                                                            ' nothing for the name, and Continue For moves on to
                                                                            ' the entry's next field. A non-empty name marks the
                                                                            ' row as Holding in column 0 and puts the name in
                                                                            ' column 2.
                                                                            If objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText <> "" Then
                                                                                sprHoldingStatus_Sheet1.Cells(lngrow, 0).Text = "Holding"
                                                                                sprHoldingStatus_Sheet1.Cells(lngrow, 2).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                            Else
                                                                                Continue For
                                                                            End If
                                                                        Case "CompPAN"
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 1).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                        Case "AddressDetail"
                                                                            ' AddressDetail fields are read by position, not by
                                                                            ' name. Children 0 and 1 go to columns 3 and 4,
                                                                            ' child 2 goes through TPITRMod1.DecodeState into
                                                                            ' column 5, and child 3 goes to column 6. A shorter
                                                                            ' address makes the read of a missing position
                                                                            ' throw, which skips just that cell.
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 3).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 4).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 6).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                        Case "AddressDetailWithZipCode"
                                                                            ' The zip-code form shares positions 0 to 2 with
                                                                            ' AddressDetail but takes column 6 from position 4,
                                                                            ' and puts position 5 in column 10. Position 3 is
                                                                            ' written twice: as TPITRMod1.GetCountryName of it
                                                                            ' joined by a dash to the code itself in column 8,
                                                                            ' and as the bare code in column 9. For example, a
                                                                            ' code C for which GetCountryName returns N gives
                                                                            ' "N-C" in column 8 and "C" in column 9.
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 3).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 4).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 6).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(4).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 8).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 9).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 10).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(5).InnerText

                                                                        Case "CompSharePercent"
                                                                            ' The share percentage is copied as raw text,
                                                                            ' whereas the shareholder and ownership sheets pass
                                                                            ' theirs through Val.
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 7).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                    End Select
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                    ' One row per HoldingCompDetail element. The
                                                    ' increment sits inside the HasChildNodes check, so
                                                    ' an empty element does not consume a row, though
                                                    ' the sheet may already have grown for it.
                                                    lngrow += 1
                                                End If
                                            Case "SubsidiaryCompDetail"
                                                ' Subsidiary entries share lngrow with holding
                                                ' entries and grow the same sheet under the same
                                                ' rule.
                                                If lngrow >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                                                If objChildNode92E.HasChildNodes() Then
                                                    For intLoop92E As Integer = 0 To objChildNode92E.ChildNodes.Count - 1
                                                        If Not objChildNode92E.ChildNodes.Item(intLoop92E) Is Nothing Then
                                                            If objChildNode92E.ChildNodes.Item(intLoop92E).HasChildNodes() Then
                                                                For intLoop92F As Integer = 0 To objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Count - 1
                                                                    Select Case objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            ' Here an empty CompName uses Exit For, which leaves
                                                                            ' the loop over this entry's fields, so fields after
                                                                            ' the name in the same entry are not read. A
                                                                            ' non-empty name labels the row Subsidiary in column
                                                                            ' 0.
                                                                            If objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText <> "" Then
                                                                                sprHoldingStatus_Sheet1.Cells(lngrow, 0).Text = "Subsidiary"
                                                                                sprHoldingStatus_Sheet1.Cells(lngrow, 2).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                            Else
                                                                                Exit For
                                                                            End If
                                                                        Case "CompPAN"
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 1).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                        ' The two address branches here match the holding
                                                                        ' case position for position and write to the same
                                                                        ' columns of the current lngrow row.
                                                                        Case "AddressDetail"
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 3).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 4).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 6).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                        Case "AddressDetailWithZipCode"
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 3).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 4).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 6).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(4).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 8).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 9).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(3).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 10).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).ChildNodes.Item(5).InnerText
                                                                        Case "CompSharePercent"
                                                                            sprHoldingStatus_Sheet1.Cells(lngrow, 7).Text = objChildNode92E.ChildNodes.Item(intLoop92E).ChildNodes.Item(intLoop92F).InnerText
                                                                    End Select
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                    ' Advancing the shared cursor makes a following
                                                    ' HoldingCompDetail or SubsidiaryCompDetail write to
                                                    ' the next row.
                                                    lngrow += 1
                                                End If
                                        End Select
                                    End If
                                Next
                            Else
                                cbo92E.Text = "No"
                            End If
                        Case "BusOrganisation"
                            If objChildNode.HasChildNodes() Then
                                ' sprBusiness grows by the same rule, with m as its cursor.
                                If DirectCast(m, Integer) >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
                                Dim objChildNode92E As XmlNode
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "BusOrgType"
                                                Dim strTransfer As String = String.Empty
                                                ' Only the four upper-case type codes are recognised
                                                ' and turned into the title-case wording shown in
                                                ' column 0. Any other text, including lowercase,
                                                ' reaches Exit For, which stops reading this
                                                ' BusOrganisation element. m still advances
                                                ' afterwards, so the row keeps only what was written
                                                ' before the type element.
                                                If objChildNode92E.InnerText = "AMALGAMATING" Then
                                                    strTransfer = "Amalgamating"
                                                ElseIf objChildNode92E.InnerText = "AMALGAMATED" Then
                                                    strTransfer = "Amalgamated"
                                                ElseIf objChildNode92E.InnerText = "DEMERGED" Then
                                                    strTransfer = "Demerged"
                                                ElseIf objChildNode92E.InnerText = "RESULTING" Then
                                                    strTransfer = "Resulting"
                                                Else
                                                    Exit For
                                                End If
                                                sprBusiness_Sheet1.Cells(m, 0).Text = strTransfer
                                            Case "CompName"
                                                sprBusiness_Sheet1.Cells(m, 2).Text = objChildNode92E.InnerText
                                            Case "BusOrgPAN"
                                                sprBusiness_Sheet1.Cells(m, 1).Text = objChildNode92E.InnerText
                                            Case "AddressDetail"
                                                ' Positional address reading as in the holding
                                                ' sheet: children 0 to 3 fill columns 3 to 6, with
                                                ' child 2 passed through TPITRMod1.DecodeState.
                                                sprBusiness_Sheet1.Cells(m, 3).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprBusiness_Sheet1.Cells(m, 4).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprBusiness_Sheet1.Cells(m, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                sprBusiness_Sheet1.Cells(m, 6).Text = objChildNode92E.ChildNodes.Item(3).InnerText

                                            Case "AddressDetailWithZipCode"
                                                sprBusiness_Sheet1.Cells(m, 3).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprBusiness_Sheet1.Cells(m, 4).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprBusiness_Sheet1.Cells(m, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                ' In this sheet the zip-code form puts the
                                                ' name-dash-code country text in column 7 and the
                                                ' bare code in column 8. Position 4 goes to column 6
                                                ' and position 5 to column 9, so the column layout
                                                ' differs from sprHoldingStatus.
                                                sprBusiness_Sheet1.Cells(m, 7).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprBusiness_Sheet1.Cells(m, 8).Text = objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprBusiness_Sheet1.Cells(m, 6).Text = objChildNode92E.ChildNodes.Item(4).InnerText
                                                sprBusiness_Sheet1.Cells(m, 9).Text = objChildNode92E.ChildNodes.Item(5).InnerText
                                        End Select
                                    End If
                                Next
                                ' One row per BusOrganisation element that has children.
                                m += 1
                            End If
                        Case "KeyPersons"
                            If objChildNode.HasChildNodes() Then
                                If DirectCast(h, Integer) >= sprKeyPersons_Sheet1.RowCount - 1 Then sprKeyPersons_Sheet1.RowCount += 1
                                Dim objChildNode92E As XmlNode
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "PersonName"
                                                sprKeyPersons_Sheet1.Cells(h, 0).Text = objChildNode92E.InnerText
                                            Case "Designation"
                                                ' Designation codes map to full titles. An
                                                ' unrecognised code writes nothing, so column 1
                                                ' keeps its earlier text.
                                                If objChildNode92E.InnerText = "MD" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Managing Director"
                                                ElseIf objChildNode92E.InnerText = "DIR" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Director"
                                                ElseIf objChildNode92E.InnerText = "SEC" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Secretary"
                                                ElseIf objChildNode92E.InnerText = "CEO" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Chief Executive Officer"
                                                ElseIf objChildNode92E.InnerText = "CFO" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Chief Financial officer"
                                                ElseIf objChildNode92E.InnerText = "MGR" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Manager"
                                                ElseIf objChildNode92E.InnerText = "OPO" Then
                                                    sprKeyPersons_Sheet1.Cells(h, 1).Text = "Any other Principal Officer"
                                                End If
                                            Case "AddressDetail"
                                                sprKeyPersons_Sheet1.Cells(h, 3).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 4).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                sprKeyPersons_Sheet1.Cells(h, 6).Text = objChildNode92E.ChildNodes.Item(3).InnerText

                                            Case "AddressDetailWithZipCode"
                                                sprKeyPersons_Sheet1.Cells(h, 3).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 4).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 5).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                ' For key persons the country text goes to column 8,
                                                ' the bare code to column 9 and position 5 to column
                                                ' 10. Column 7 holds DirectorIdNo.
                                                sprKeyPersons_Sheet1.Cells(h, 8).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 9).Text = objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprKeyPersons_Sheet1.Cells(h, 6).Text = objChildNode92E.ChildNodes.Item(4).InnerText

                                                sprKeyPersons_Sheet1.Cells(h, 10).Text = objChildNode92E.ChildNodes.Item(5).InnerText
                                            Case "KeyPerPAN"
                                                sprKeyPersons_Sheet1.Cells(h, 2).Text = objChildNode92E.InnerText
                                            Case "DirectorIdNo"
                                                sprKeyPersons_Sheet1.Cells(h, 7).Text = objChildNode92E.InnerText
                                        End Select
                                    End If
                                Next
                                ' One row per KeyPersons element that has children.
                                h += 1
                            End If
                        Case "ShareHolderInfo"
                            If objChildNode.HasChildNodes() Then
                                If DirectCast(k, Integer) >= sprShareHolder_Sheet1.RowCount - 1 Then sprShareHolder_Sheet1.RowCount += 1
                                Dim objChildNode92E As XmlNode
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "ShareHolderInfoName"
                                                sprShareHolder_Sheet1.Cells(k, 0).Text = objChildNode92E.InnerText
                                            Case "ShareHolderPAN"
                                                sprShareHolder_Sheet1.Cells(k, 1).Text = objChildNode92E.InnerText
                                            Case "AddressDetailWithZipCode"
                                                ' Shareholder addresses start at column 2. In the
                                                ' zip-code form, positions 0 to 2 fill columns 2 to
                                                ' 4 and position 4 fills column 5. Position 3 fills
                                                ' both column 7, as name-dash-code, and column 8, as
                                                ' the bare code. The plain AddressDetail form maps
                                                ' positions 0 to 3 onto columns 2 to 5.
                                                sprShareHolder_Sheet1.Cells(k, 2).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 3).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 4).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                sprShareHolder_Sheet1.Cells(k, 7).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 8).Text = objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 5).Text = objChildNode92E.ChildNodes.Item(4).InnerText
                                            Case "AddressDetail"
                                                sprShareHolder_Sheet1.Cells(k, 2).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 3).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprShareHolder_Sheet1.Cells(k, 4).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                sprShareHolder_Sheet1.Cells(k, 5).Text = objChildNode92E.ChildNodes.Item(3).InnerText
                                            Case "PercentageOfShare"
                                                ' Val reads the leading numeric part of the text and
                                                ' stops at the first character it cannot use. So
                                                ' "12.5" gives 12.5, "40%" gives 40 and empty text
                                                ' gives 0. The number is then converted back to text
                                                ' for the cell.
                                                sprShareHolder_Sheet1.Cells(k, 6).Text = Val(objChildNode92E.InnerText)
                                            Case "DirectorIdNo"
                                                sprShareHolder_Sheet1.Cells(k, 7).Text = objChildNode92E.InnerText
                                        End Select
                                    End If
                                Next
                                ' One row per ShareHolderInfo element that has children.
                                k += 1
                            End If
                        Case "OwnershipInfo"
                            If objChildNode.HasChildNodes() Then
                                If DirectCast(l, Integer) >= sprOwnership_Sheet1.RowCount - 1 Then sprOwnership_Sheet1.RowCount += 1
                                Dim objChildNode92E As XmlNode
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "OwnerName"
                                                sprOwnership_Sheet1.Cells(l, 0).Text = objChildNode92E.InnerText
                                            Case "OwnerPAN"
                                                sprOwnership_Sheet1.Cells(l, 1).Text = objChildNode92E.InnerText
                                            Case "AddressDetailWithZipCode"
                                                ' Ownership addresses use the same column layout as
                                                ' the shareholder zip-code form: positions 0 to 2
                                                ' fill columns 2 to 4, position 4 fills column 5,
                                                ' and position 3 feeds the country columns.
                                                sprOwnership_Sheet1.Cells(l, 2).Text = objChildNode92E.ChildNodes.Item(0).InnerText
                                                sprOwnership_Sheet1.Cells(l, 3).Text = objChildNode92E.ChildNodes.Item(1).InnerText
                                                sprOwnership_Sheet1.Cells(l, 4).Text = TPITRMod1.DecodeState(objChildNode92E.ChildNodes.Item(2).InnerText)
                                                sprOwnership_Sheet1.Cells(l, 7).Text = TPITRMod1.GetCountryName(objChildNode92E.ChildNodes.Item(3).InnerText) & "-" & objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprOwnership_Sheet1.Cells(l, 8).Text = objChildNode92E.ChildNodes.Item(3).InnerText
                                                sprOwnership_Sheet1.Cells(l, 5).Text = objChildNode92E.ChildNodes.Item(4).InnerText
                                                sprOwnership_Sheet1.Cells(l, 8).Text = objChildNode92E.ChildNodes.Item(5).InnerText
                                            Case "PercentageOfShare"
                                                ' Val is applied as on the shareholder sheet, so
                                                ' non-numeric text becomes 0.
                                                sprOwnership_Sheet1.Cells(l, 6).Text = Val(objChildNode92E.InnerText)
                                        End Select
                                    End If
                                Next
                                ' One row per OwnershipInfo element that has children.
                                l += 1
                            End If
                        Case "NatureOfComp"
                            If objChildNode.HasChildNodes() Then
                                Dim objChildNode92E As XmlNode
                                ' intComp holds the fixed row of sprNatureOFCompany that a flag
                                ' element maps to. The seven recognised names map to rows 0
                                ' through 6, and -1 means no recognised flag has been seen yet, in
                                ' which case nothing is written. It is not reset between children.
                                Dim intComp As Integer = -1
                                For Each objChildNode92E In objChildNode.ChildNodes
                                    If Not objChildNode92E Is Nothing Then
                                        Select Case objChildNode92E.Name.Replace(strVar, "")
                                            Case "PubSectCompUs2_36AFlg"
                                                intComp = 0
                                            Case "RBICompFlg"
                                                intComp = 1
                                            Case "CompLes40PercSharGovRBIFlg"
                                                intComp = 2
                                            Case "BankCompUs5Flg"
                                                intComp = 3
                                            Case "SchedBankOfRBIActFlg"
                                                intComp = 4
                                            Case "CompWithIRDARegisterFlg"
                                                intComp = 5
                                            Case "NonBankFIICompFlg"
                                                intComp = 6

                                        End Select
                                        If Not intComp = -1 Then
                                            ' Exact "Y" writes Yes in column 1 of that row;
                                            ' anything else writes No. This routine does not
                                            ' change the RowCount of this sheet, so it relies on
                                            ' the rows already existing.
                                            If objChildNode92E.InnerText = "Y" Then
                                                sprNatureOFCompany_Sheet1.Cells(intComp, 1).Text = "Yes"
                                            Else
                                                sprNatureOFCompany_Sheet1.Cells(intComp, 1).Text = "No"
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        Case "NatOfBus"
                            If objChildNode.HasChildNodes() Then
                                ' The sheet is resized only when there are more than five
                                ' children; otherwise it keeps the row count it already has. For
                                ' example, 8 children set RowCount to 8, while 3 children leave it
                                ' unchanged.
                                If objChildNode.ChildNodes.Count > 5 Then
                                    sprBusinessActivity_Sheet1.RowCount = objChildNode.ChildNodes.Count
                                End If
                                ' Rows are indexed by child position rather than a separate
                                ' counter. A child that is not NatureOfBusiness therefore leaves
                                ' its row untouched, and later entries keep their positions.
                                For intIndex As Integer = 0 To objChildNode.ChildNodes.Count - 1
                                    If objChildNode.ChildNodes.Item(intIndex) Is Nothing = False Then
                                        Select Case objChildNode.ChildNodes.Item(intIndex).Name.Replace(strVar, "")
                                            Case "NatureOfBusiness"
                                                ' Positions 0 and 1 are read without a check.
                                                ' Positions 2 and 3 are optional and checked for
                                                ' Nothing first, because ChildNodes.Item returns
                                                ' Nothing for a position past the end.
                                                sprBusinessActivity_Sheet1.Cells(intIndex, 0).Text = objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(0).InnerText
                                                sprBusinessActivity_Sheet1.Cells(intIndex, 1).Text = objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(1).InnerText
                                                If objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(2) Is Nothing = False Then
                                                    sprBusinessActivity_Sheet1.Cells(intIndex, 2).Text = objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(2).InnerText
                                                End If
                                                If objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(3) Is Nothing = False Then
                                                    sprBusinessActivity_Sheet1.Cells(intIndex, 3).Text = objChildNode.ChildNodes.Item(intIndex).ChildNodes.Item(3).InnerText
                                                End If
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
