' Loads one section of a saved XML return into this form's combos, text boxes and spread sheets.
' ImportPartA_GEN2 finds the PartA_GEN2 element through the shared XmlDoc and nsmgr, walks its
' direct children once in document order, and picks a branch by each child's name with strVar
' removed. Flags become Yes/No combo text, dates are reformatted as dd/MM/yyyy, and repeating
' elements fill grid rows through row counters local to the call. Most values are read by child
' position rather than by name, and On Error Resume Next lets the walk continue past any element
' whose expected children are absent or malformed.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects XmlDoc, nsmgr and strVar to be set before the call, since all three are read here
    ''' and none is assigned.
    ''' </summary>
    Private Sub ImportPartA_GEN2()
        ' A runtime error, such as indexing an absent child or CDate on text that is not a date,
        ' skips only the failing statement, so the fields before and after it are still filled.
        On Error Resume Next
        ' idval is incremented before use, so starting at -1 puts the first PartnerOrMemberInfo in
        ' row 0.
        Dim idval As Short = -1
        ' Separate next-row counters for the AuditDetails, AuditReportDetails and PrevYrMemPart
        ' grids; each starts at row 0 and only grows, so existing rows are overwritten from the
        ' top rather than cleared.
        Dim iValChild As Integer = 0
        Dim iValRelief As Integer = 0
        Dim iValOtherMem As Integer = 0

        ' The // query returns the first PartA_GEN2 at any depth, with strVar prepended to the
        ' name and nsmgr supplying the namespace mappings.
        Dim parentNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN2", nsmgr)

        ' Without this section every control keeps its current value.
        If parentNode Is Nothing Then Exit Sub

        If parentNode.HasChildNodes Then
            Dim childNode As XmlNode
            ' The order of direct children decides the row order in every grid filled by
            ' appending.
            For kk As Integer = 0 To parentNode.ChildNodes.Count - 1
                childNode = parentNode.ChildNodes(kk)
                If Not childNode Is Nothing Then
                    ' Every occurrence of strVar is removed before matching, so the cases list
                    ' bare names; an unmatched name has no effect.
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "LiableSec44AAflg"
                            ' Only the exact text Y gives Yes; anything else, including an empty
                            ' element, gives No.
                            If childNode.InnerText = "Y" Then
                                cboSec44AAYesNo.Text = "Yes"
                            Else
                                cboSec44AAYesNo.Text = "No"
                            End If
                        Case "LiableSec44ABflg"
                            If childNode.InnerText = "Y" Then
                                cboSec44ABabYesNo.Text = "Yes"
                            Else
                                cboSec44ABabYesNo.Text = "No"
                            End If
                        Case "AuditedByAccountantFlg"
                            If childNode.InnerText = "Y" Then
                                cboAccountant.Text = "Yes"
                            Else
                                cboAccountant.Text = "No"
                            End If
                        Case "AuditInfo"
                            ' AuditInfo fields are matched by name, so their order inside the
                            ' element does not matter.
                            If childNode.HasChildNodes Then
                                Dim childNode1 As XmlNode
                                For jj As Integer = 0 To childNode.ChildNodes.Count - 1
                                    childNode1 = childNode.ChildNodes.Item(jj)
                                    If Not childNode1 Is Nothing Then
                                        Select Case childNode1.Name.Replace(strVar, "")
                                            Case "AuditReportFurnishDate"
                                                ' The date is copied only when IsDate accepts it
                                                ' under the current culture; otherwise the box keeps
                                                ' its previous text.
                                                If IsDate(childNode1.InnerText) Then mskFurnishingDate.Text = Format(CDate(childNode1.InnerText), "dd/MM/yyyy")

                                            Case "AuditorName"
                                                txtAuditorName.Text = childNode1.InnerText

                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = childNode1.InnerText

                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = childNode1.InnerText

                                            Case "AudFrmPAN"
                                                mskAuditorPAN.Text = childNode1.InnerText

                                            Case "AudFrmRegNo"
                                                txtAuditFirmRegNo.Text = childNode1.InnerText

                                            Case "AuditDate"
                                                If IsDate(childNode1.InnerText) Then mskDateofAuditReport1.Text = Format(CDate(childNode1.InnerText), "dd/MM/yyyy")
                                        End Select
                                    End If
                                Next
                            End If
                        Case "LiableSec92Eflg"
                            ' The flag is read from the element's first child node; if it is empty
                            ' the read fails and the checkbox stays as it was.
                            chk92E.Checked = IIf(childNode.ChildNodes(0).InnerText = "Y", True, False)

                        Case "AuditDetails92E"
                            ' No IsDate check here: text CDate cannot convert raises an error, the
                            ' assignment is skipped and msk92E keeps its old text.
                            msk92E.Text = Format(CDate(childNode.ChildNodes(0).InnerText), "dd/MM/yyyy")

                        Case "AuditDetails"
                            ' The sheet grows when the counter reaches its last row, e.g. RowCount
                            ' 5 and iValChild 4 give RowCount 6 before row 4 is written, leaving a
                            ' blank row below the data.
                            If iValChild >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1

                            ' Positional: the first child goes to column 0 as is, the second goes
                            ' to column 1 only if it is a date.
                            sprAuditSec_Sheet1.Cells(iValChild, 0).Text = childNode.ChildNodes(0).InnerText
                            If IsDate(childNode.ChildNodes(1).InnerText) Then _
                                sprAuditSec_Sheet1.Cells(iValChild, 1).Text = Format(CDate(childNode.ChildNodes(1).InnerText), "dd/MM/yyyy")

                            ' cbo92E becomes Yes once the sheet has any non-empty row; this branch
                            ' never sets it to No.
                            If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then cbo92E.Text = "Yes"
                            iValChild += 1

                        Case "AuditReportDetails"
                            ' Same growth rule as the AuditDetails grid, using its own counter.
                            If iValRelief >= sprAuditReport_Sheet1.RowCount - 1 Then sprAuditReport_Sheet1.RowCount += 1

                            ' Three positional children: columns 0 and 1 copy text unchanged,
                            ' column 2 takes the third only if it parses as a date.
                            sprAuditReport_Sheet1.Cells(iValRelief, 0).Text = childNode.ChildNodes(0).InnerText
                            sprAuditReport_Sheet1.Cells(iValRelief, 1).Text = childNode.ChildNodes(1).InnerText
                            If IsDate(childNode.ChildNodes(2).InnerText) Then sprAuditReport_Sheet1.Cells(iValRelief, 2).Text = Format(CDate(childNode.ChildNodes(2).InnerText), "dd/MM/yyyy")
                            iValRelief += 1

                        Case "PrevYrMemPartChange"
                            If childNode.InnerText = "Y" Then
                                cboMemberChange.Text = "Yes"
                            Else
                                cboMemberChange.Text = "No"
                            End If
                        Case "PrevYrMemPart"
                            If childNode.HasChildNodes Then
                                ' Each child of PrevYrMemPart is one row, whose four children are
                                ' read by position as name, change code, date and a value for
                                ' column 3.
                                Dim ShInpuCount1 As Short = childNode.ChildNodes.Count - 1
                                Dim childNode2 As XmlNode
                                For ii As Short = 0 To ShInpuCount1
                                    If iValOtherMem >= sprManagingCompany_Sheet1.RowCount - 1 Then sprManagingCompany_Sheet1.RowCount += 1
                                    childNode2 = childNode.ChildNodes.Item(ii)
                                    sprManagingCompany_Sheet1.Cells(iValOtherMem, 0).Text = childNode2.ChildNodes(0).InnerText
                                    ' Only ADM and RET are translated; any other code leaves
                                    ' column 1 as it was.
                                    If childNode2.ChildNodes(1).InnerText = "ADM" Then
                                        sprManagingCompany_Sheet1.Cells(iValOtherMem, 1).Text = "Admitted"
                                    ElseIf childNode2.ChildNodes(1).InnerText = "RET" Then
                                        sprManagingCompany_Sheet1.Cells(iValOtherMem, 1).Text = "Retired"
                                    End If
                                    ' Unlike the other grids, a non-date here clears the cell, so
                                    ' a date from an earlier load is not left behind.
                                    If IsDate(childNode2.ChildNodes(2).InnerText) Then
                                        sprManagingCompany_Sheet1.Cells(iValOtherMem, 2).Text = CDate(childNode2.ChildNodes(2).InnerText).ToString("dd/MM/yyyy")
                                    Else
                                        sprManagingCompany_Sheet1.Cells(iValOtherMem, 2).Text = ""
                                    End If
                                    sprManagingCompany_Sheet1.Cells(iValOtherMem, 3).Text = childNode2.ChildNodes(3).InnerText
                                    iValOtherMem += 1
                                Next ii
                            End If
                        Case "PartnerOrMemberInfo"
                            ' The check runs before idval is incremented, e.g. RowCount 3 and
                            ' idval 2 give RowCount 4, then idval becomes 3, the new last row.
                            If idval >= sprMemberInfo_Sheet1.RowCount - 1 Then sprMemberInfo_Sheet1.RowCount += 1
                            If childNode.HasChildNodes Then
                                ' A member element without children does not advance idval, so the
                                ' next member takes the row it would have used.
                                idval += 1S
                                For jj As Integer = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes.Item(jj) Is Nothing Then
                                        Select Case childNode.ChildNodes.Item(jj).Name.Replace(strVar, "")
                                            Case "PartnerForeignCompFlg"
                                                ' This flag compares against YES rather than Y.
                                                ' These three flag fields set single form-level
                                                ' combos, so with several members the last one
                                                ' listed wins.
                                                If childNode.ChildNodes.Item(jj).InnerText = "YES" Then
                                                    cboForeignCompany.Text = "Yes"
                                                Else
                                                    cboForeignCompany.Text = "No"
                                                End If
                                            Case "PercentageOfShareForeignComp"
                                                mskShareAOP.Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "TotIncFrmMemberOfAop"
                                                If childNode.ChildNodes.Item(jj).InnerText = "Y" Then
                                                    cboIncFrmMemberOfAop.Text = "Yes"
                                                Else
                                                    cboIncFrmMemberOfAop.Text = "No"
                                                End If
                                            Case "PartnerOrMemberName"
                                                sprMemberInfo_Sheet1.Cells(idval, 0).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "AddressDetail"
                                                ' Address parts are positional: the first two go to
                                                ' columns 1 and 2, the state code goes through
                                                ' DecodeState to column 3, and the fourth goes to
                                                ' column 4.
                                                sprMemberInfo_Sheet1.Cells(idval, 1).Text = childNode.ChildNodes.Item(jj).ChildNodes(0).InnerText
                                                sprMemberInfo_Sheet1.Cells(idval, 2).Text = childNode.ChildNodes.Item(jj).ChildNodes(1).InnerText

                                                sprMemberInfo_Sheet1.Cells(idval, 3).Text = DecodeState(childNode.ChildNodes.Item(jj).ChildNodes(2).InnerText)
                                                sprMemberInfo_Sheet1.Cells(idval, 4).Text = childNode.ChildNodes.Item(jj).ChildNodes(3).InnerText

                                            ' This variant has five parts; the fourth is a country
                                            ' code stored in column 12 as GetCountryName's result,
                                            ' a hyphen and the code, and the fifth goes to column
                                            ' 4.
                                            Case "AddressDetailWithZipCode"
                                                sprMemberInfo_Sheet1.Cells(idval, 1).Text = childNode.ChildNodes.Item(jj).ChildNodes(0).InnerText
                                                sprMemberInfo_Sheet1.Cells(idval, 2).Text = childNode.ChildNodes.Item(jj).ChildNodes(1).InnerText
                                                sprMemberInfo_Sheet1.Cells(idval, 3).Text = DecodeState(childNode.ChildNodes.Item(jj).ChildNodes(2).InnerText)
                                                sprMemberInfo_Sheet1.Cells(idval, 12).Text = GetCountryName(childNode.ChildNodes.Item(jj).ChildNodes(3).InnerText) & "-" & childNode.ChildNodes.Item(jj).ChildNodes(3).InnerText
                                                sprMemberInfo_Sheet1.Cells(idval, 4).Text = childNode.ChildNodes.Item(jj).ChildNodes(4).InnerText

                                            Case "SharePercentage"
                                                sprMemberInfo_Sheet1.Cells(idval, 5).Text = childNode.ChildNodes.Item(jj).InnerText

                                            Case "PAN"
                                                sprMemberInfo_Sheet1.Cells(idval, 6).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "AadhaarCardNo"
                                                sprMemberInfo_Sheet1.Cells(idval, 11).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "LLPIdentificationNo"
                                                sprMemberInfo_Sheet1.Cells(idval, 7).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "Status"
                                                sprMemberInfo_Sheet1.Cells(idval, 8).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "RateOfInterest"
                                                sprMemberInfo_Sheet1.Cells(idval, 9).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "RemunerationPaid"
                                                sprMemberInfo_Sheet1.Cells(idval, 10).Text = childNode.ChildNodes.Item(jj).InnerText
                                            ' CountryCode and AddressDetailWithZipCode both write
                                            ' column 12, so the child that comes later in the
                                            ' member element decides the cell.
                                            Case "CountryCode"
                                                sprMemberInfo_Sheet1.Cells(idval, 12).Text = childNode.ChildNodes.Item(jj).InnerText
                                            Case "ZipCode"
                                                sprMemberInfo_Sheet1.Cells(idval, 13).Text = childNode.ChildNodes.Item(jj).InnerText
                                        End Select
                                    End If
                                Next jj
                            End If
                            ' Runs after every PartnerOrMemberInfo element, with or without
                            ' children, calling the member grid's change handler directly with no
                            ' sender or arguments.
                            sprMemberInfo_Change(Nothing, Nothing)
                        Case "PvtDiscretioneryTrust"
                            ' Seven positional Y flags fill column 1: the first three go to rows 0
                            ' to 2 and the rest to rows 4 to 7, so row 3 is never written here.
                            sprSec160_Sheet1.Cells(0, 1).Text = If(childNode.ChildNodes(0).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(1, 1).Text = If(childNode.ChildNodes(1).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(2, 1).Text = If(childNode.ChildNodes(2).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(4, 1).Text = If(childNode.ChildNodes(3).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(5, 1).Text = If(childNode.ChildNodes(4).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(6, 1).Text = If(childNode.ChildNodes(5).InnerText = "Y", "Yes", "No")
                            sprSec160_Sheet1.Cells(7, 1).Text = If(childNode.ChildNodes(6).InnerText = "Y", "Yes", "No")

                        Case "NatOfBus"
                            If childNode.HasChildNodes Then
                                ' The sheet is resized only for more than five entries, so smaller
                                ' sections keep the existing row count and any rows past the data
                                ' are not cleared.
                                If childNode.ChildNodes.Count > 5 Then
                                    sprBusinessActivity_Sheet1.RowCount = childNode.ChildNodes.Count
                                End If
                                Dim objIntermediateaNode As XmlNode
                                For jj As Integer = 0 To childNode.ChildNodes.Count - 1
                                    If Not childNode.ChildNodes.Item(jj) Is Nothing Then
                                        Select Case childNode.ChildNodes.Item(jj).Name.Replace(strVar, "")
                                            Case "NatureOfBusiness"
                                                ' The row is the child's position jj, not a counter,
                                                ' so a child with another name leaves its row
                                                ' unfilled; column 1 takes the first grandchild of
                                                ' the second child.
                                                sprBusinessActivity_Sheet1.Cells(jj, 0).Text = childNode.ChildNodes.Item(jj).ChildNodes(0).InnerText
                                                sprBusinessActivity_Sheet1.Cells(jj, 1).Text = childNode.ChildNodes.Item(jj).ChildNodes(1).ChildNodes(0).InnerText
                                                ' XmlNodeList returns Nothing for an index past the
                                                ' end, so an entry with only two children leaves
                                                ' column 2 untouched instead of raising an error.
                                                objIntermediateaNode = childNode.ChildNodes.Item(jj).ChildNodes(2)
                                                If Not objIntermediateaNode Is Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(jj, 2).Text = childNode.ChildNodes.Item(jj).ChildNodes(2).InnerText
                                                End If
                                        End Select
                                    End If
                                Next jj

                            End If
                    End Select

                End If
            Next kk
        End If
    End Sub


End Class
