' Fills this form's combo boxes, masked text boxes and grids from the PartA_GEN2 section of an XML
' document that is already loaded. Each child element is matched by its name with the strVar
' prefix stripped. "Y"-style flags become Yes/No, dates are redisplayed as dd/MM/yyyy, and
' repeated elements (audit details, member changes, partner records, business activities) are
' written to consecutive grid rows. The method needs XmlDoc, nsmgr and strVar to be set before it
' runs. It keeps its own row counters for the whole loop, and because of On Error Resume Next a
' statement that fails is skipped while the import carries on.
Option Strict Off
Option Explicit On

Imports System.Xml
Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form

    Private Sub ImportPartA_GEN2()
        ' Any exception, such as reading InnerText from a child position that does not exist or a
        ' failed conversion, skips only that statement, so a partly malformed record still
        ' advances its row counter and later fields still load.
        On Error Resume Next
        ' Idx is the next AuditDetails row, RowIdx the next partner row (starting at 0 by default)
        ' and ManagingCompanyRowIdx the next member-change row; each rises only as its own
        ' elements are read.
        Dim Idx As Integer = 0
        Dim RowIdx As Integer
        Dim ManagingCompanyRowIdx As Integer = 0
        ' The "//" search finds the first PartA_GEN2 element anywhere in the document, with nsmgr
        ' resolving the prefix held in strVar; any later matches are ignored.
        Dim Node As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "PartA_GEN2", nsmgr)
        If Node Is Nothing Then
            Exit Sub
        End If
        If Node.HasChildNodes Then
            Dim CNode As XmlNode
            For IntCount As Integer = 0 To Node.ChildNodes.Count - 1
                CNode = Node.ChildNodes(IntCount)
                If Not CNode Is Nothing Then
                    ' Removing strVar lets the Case labels compare bare element names whatever
                    ' prefix the document uses.
                    Select Case CNode.Name.Replace(strVar, "")
                        Case "LiableSec44AAflg"
                            ' Only the exact text "Y" selects Yes; empty text, lowercase "y" or
                            ' any other value selects No.
                            If CNode.InnerText = "Y" Then
                                cboSec44AAYesNo.Text = "Yes"
                            Else
                                cboSec44AAYesNo.Text = "No"
                            End If
                        Case "LiableSec44ABflg"
                            If CNode.InnerText = "Y" Then
                                cboSec44ABabYesNo.Text = "Yes"
                            Else
                                cboSec44ABabYesNo.Text = "No"
                            End If
                        Case "AuditedByAccountantFlg"
                            If CNode.InnerText = "Y" Then
                                cboAccountant.Text = "Yes"
                            Else
                                cboAccountant.Text = "No"
                            End If
                        Case "AuditInfo"
                            If CNode.HasChildNodes Then
                                Dim CCNode As XmlNode
                                For IntChild As Integer = 0 To CNode.ChildNodes.Count - 1
                                    CCNode = CNode.ChildNodes(IntChild)
                                    If Not CCNode Is Nothing Then
                                        Select Case CCNode.Name.Replace(strVar, "")
                                            Case "AuditReportFurnishDate"
                                                ' IsDate guards the conversion, so an unparseable
                                                ' date leaves the box's previous text in place
                                                ' instead of clearing it.
                                                If IsDate(CCNode.InnerText) Then mskFurnishingDate.Text = Format(CDate(CCNode.InnerText), "dd/MM/yyyy")
                                            Case "AuditorName"
                                                txtAuditorName.Text = (CCNode.InnerText)
                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = CCNode.InnerText
                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = CCNode.InnerText
                                            Case "AudFrmPAN"
                                                mskAuditorPAN.Text = CCNode.InnerText
                                            Case "AuditDate"
                                                If IsDate(CCNode.InnerText) Then mskDateofAuditReport1.Text = Format(CDate(CCNode.InnerText), "dd/MM/yyyy")
                                        End Select
                                    End If
                                Next IntChild
                            End If
                        Case "AuditDetails"
                            ' The sheet grows when Idx reaches its last row, which keeps one spare
                            ' blank row at the end; for example, RowCount 3 with Idx 2 gives 2 >=
                            ' 2, so RowCount becomes 4 before row 2 is written.
                            If (Idx >= sprAuditSec_Sheet1.RowCount - 1) Then
                                sprAuditSec_Sheet1.RowCount += 1
                            End If
                            ' The children are read by position rather than by name: the first
                            ' fills column 0 and the second is taken as the date for column 1.
                            sprAuditSec_Sheet1.Cells(Idx, 0).Text = CNode.ChildNodes(0).InnerText
                            If IsDate(CNode.ChildNodes(1).InnerText) Then sprAuditSec_Sheet1.Cells(Idx, 0 + 1).Text = Format(CDate(CNode.ChildNodes(1).InnerText), "dd/MM/yyyy")
                            ' This only ever sets Yes once any row holds data; nothing in this
                            ' method sets it back to No.
                            If sprAuditSec_Sheet1.NonEmptyRowCount > 0 Then cbo92E.Text = "Yes"
                            Idx = Idx + 1
                        Case "PrevYrMemPartChange"
                            If CNode.InnerText = "Y" Then
                                cboMemberChange.Text = "Yes"
                            Else
                                cboMemberChange.Text = "No"
                            End If
                        Case "PrevYrMemPart"
                            If CNode.HasChildNodes Then
                                ' Each child is one member-change record whose four children are
                                ' read by position: name, ADM/RET code, date, and a value for
                                ' column 3.
                                For intRow As Int16 = 0 To CNode.ChildNodes.Count - 1
                                    ' This uses the same growth rule as the audit grid, so a spare
                                    ' blank row always follows the last record written.
                                    If (ManagingCompanyRowIdx >= sprManagingCompany_Sheet1.RowCount - 1) Then
                                        sprManagingCompany_Sheet1.RowCount = sprManagingCompany_Sheet1.RowCount + 1
                                    End If
                                    Dim ChildNode As XmlNode = CNode.ChildNodes(intRow)
                                    sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 0).Text = ChildNode.ChildNodes(0).InnerText

                                    ' A code other than ADM or RET leaves the status cell as it
                                    ' was.
                                    If ChildNode.ChildNodes(1).InnerText = "ADM" Then
                                        sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 1).Text = "Admitted"
                                    ElseIf ChildNode.ChildNodes(1).InnerText = "RET" Then
                                        sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 1).Text = "Retired"
                                    End If

                                    ' Unlike the audit dates, an unparseable date here clears the
                                    ' cell explicitly.
                                    If IsDate(ChildNode.ChildNodes(2).InnerText) Then
                                        sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 2).Text = CDate(ChildNode.ChildNodes(2).InnerText).ToString("dd/MM/yyyy")
                                    Else
                                        sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 2).Text = ""
                                    End If

                                    sprManagingCompany_Sheet1.Cells(ManagingCompanyRowIdx, 3).Text = ChildNode.ChildNodes(3).InnerText
                                    ManagingCompanyRowIdx = ManagingCompanyRowIdx + 1
                                Next
                            End If
                        Case "PartnerOrMemberInfo"
                            ' The row grows before the record is read, using the same spare-row
                            ' rule as the other grids.
                            If RowIdx >= sprMemberInfo_Sheet1.RowCount - 1 Then
                                sprMemberInfo_Sheet1.RowCount += 1
                            End If
                            If CNode.HasChildNodes Then
                                For IntChild As Integer = 0 To CNode.ChildNodes.Count - 1
                                    If CNode.ChildNodes(IntChild) Is Nothing = False Then
                                        Select Case CNode.ChildNodes(IntChild).Name.Replace(strVar, "")
                                            Case "PartnerForeignCompFlg"
                                                ' This flag is compared with "YES", not "Y", so a
                                                ' value of "Y" shows No here.
                                                If CNode.ChildNodes(IntChild).InnerText = "YES" Then
                                                    cboForeignCompany.Text = "Yes"
                                                Else
                                                    cboForeignCompany.Text = "No"
                                                End If
                                            Case "PercentageOfShareForeignComp"
                                                ' These three fields are form-wide boxes rather than
                                                ' grid cells, so each partner record overwrites them
                                                ' and the last record read decides their value.
                                                mskShareAOP.Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "TotIncFrmMemberOfAop"
                                                If CNode.ChildNodes(IntChild).InnerText = "Y" Then
                                                    cboIncFrmMemberOfAop.Text = "Yes"
                                                Else
                                                    cboIncFrmMemberOfAop.Text = "No"
                                                End If
                                            Case "PartnerOrMemberName"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 0).Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "AddressDetail"
                                                ' AddressDetail children are taken by position into
                                                ' columns 1 to 4, and the third one is converted
                                                ' through DecodeState before display.
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 0 + 1).Text = CNode.ChildNodes(IntChild).ChildNodes(0).InnerText
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 1 + 1).Text = CNode.ChildNodes(IntChild).ChildNodes(1).InnerText
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 2 + 1).Text = DecodeState(CNode.ChildNodes(IntChild).ChildNodes(2).InnerText)
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 3 + 1).Text = CNode.ChildNodes(IntChild).ChildNodes(3).InnerText
                                            Case "SharePercentage"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 5).Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "PAN"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 6).Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "LLPIdentificationNo"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 7).Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "Status"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 8).Text = CNode.ChildNodes(IntChild).InnerText
                                            Case "RateOfInterest"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 9).Text = CNode.ChildNodes(IntChild).InnerText
                                            ' RowIdx advances only when RemunerationPaid is read,
                                            ' so that element closes the current row; fields read
                                            ' after it in the same record go to the next row.
                                            Case "RemunerationPaid"
                                                sprMemberInfo_Sheet1.Cells(RowIdx, 10).Text = CNode.ChildNodes(IntChild).InnerText
                                                RowIdx = RowIdx + 1
                                        End Select
                                    End If
                                Next IntChild
                            End If
                            ' Calling the grid's change handler directly, with Nothing as sender
                            ' and event arguments, reruns whatever it derives from the member rows
                            ' after each partner record is loaded.
                            sprMemberInfo_Change(Nothing, Nothing)
                        Case "NatOfBus"
                            If CNode.HasChildNodes Then
                                ' The grid is only enlarged, never shrunk; for example, 7
                                ' activities set RowCount to 7, while 3 activities keep the
                                ' existing row count, leaving the unused rows as they were.
                                If CNode.ChildNodes.Count > 5 Then 'If rows requirement are greater than 5 then increse number.
                                    sprBusinessActivity_Sheet1.RowCount = CNode.ChildNodes.Count
                                End If

                                ' Rows are indexed by ctr itself, so a child that is not
                                ' NatureOfBusiness still uses up its row position and leaves that
                                ' row unfilled.
                                For ctr As Integer = 0 To CNode.ChildNodes.Count - 1
                                    If CNode.ChildNodes(ctr) Is Nothing = False Then
                                        Select Case CNode.ChildNodes(ctr).Name.Replace(strVar, "")
                                            Case "NatureOfBusiness"
                                                sprBusinessActivity_Sheet1.Cells(ctr, 0).Text = CNode.ChildNodes(ctr).ChildNodes(0).InnerText
                                                ' Column 1 comes from the first child of the
                                                ' record's second child, one level deeper than the
                                                ' other columns.
                                                sprBusinessActivity_Sheet1.Cells(ctr, 0 + 1).Text = CNode.ChildNodes(ctr).ChildNodes(1).ChildNodes(0).InnerText
                                                ' XmlNodeList returns Nothing for an index past its
                                                ' end, so this check lets a record without a third
                                                ' child skip column 2 without raising an error.
                                                If CNode.ChildNodes(ctr).ChildNodes(2) IsNot Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(ctr, 1 + 1).Text = CNode.ChildNodes(ctr).ChildNodes(2).InnerText
                                                End If
                                        End Select
                                    End If
                                Next
                            End If
                    End Select
                End If
            Next IntCount
        End If
    End Sub
End Class
