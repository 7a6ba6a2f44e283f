' Loads one block of an XML return into this form's combo boxes, text boxes and grid sheets. The
' single method finds the block's root element by XPath and walks its direct children in document
' order. It matches each child by its name with the text in strVar removed. Flags become Yes/No
' text and dates are rewritten as day/month/year. Repeating groups each fill one grid row per
' element, using row counters that live for a single call; nothing is cleared first, so values
' already in the controls stay unless overwritten. On Error Resume Next lets a failing statement
' be skipped, so a malformed node leaves its target unchanged instead of stopping the import.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' XmlDoc and nsmgr are only read, never replaced, despite being ByRef. strVar is both
    ''' prepended to RootNodeName in the XPath and stripped from child names, so nsmgr must resolve
    ''' whatever prefix it carries. Grid writes assume the sheets already have their columns laid
    ''' out as indexed below.
    ''' </summary>
    Private Sub ImportPartA_GEN2For6(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' From here on, any statement that throws is skipped and execution resumes at the next
        ' one. A missing address part, a non-numeric CInt or a bad XPath therefore silently leaves
        ' the affected control or cell as it was.
        On Error Resume Next
        Dim GenNode, GenChildNode As XmlNode
        ' The "//" axis finds the first matching element anywhere in the document. If the XPath
        ' cannot be evaluated, the error is skipped and GenNode stays Nothing, so the check below
        ' ends the import.
        GenNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        Dim strPerson As String
        ' Row cursors for the audit-section, business-organisation, key-person and shareholder
        ' grids. Each starts at row 0 for every call and advances once per non-empty group
        ' element.
        Dim ProprietorCnt, BusOrgCnt, KeyPerCnt, ShareHldCnt As Integer
        ProprietorCnt = 0
        BusOrgCnt = 0
        KeyPerCnt = 0
        ShareHldCnt = 0
        If GenNode Is Nothing Then Exit Sub
        If GenNode.HasChildNodes Then
            ' Only direct children of the root are visited. Text or comment nodes have names such
            ' as "#text" that match no case and are ignored.
            For i As Integer = 0 To GenNode.ChildNodes.Count - 1
                GenChildNode = GenNode.ChildNodes(i)
                If GenChildNode Is Nothing Then
                Else
                    ' Replace removes strVar wherever it occurs in the name, not only as a leading
                    ' prefix, before the name is compared with the case labels below.
                    Select Case GenChildNode.Name.Replace(strVar, "")
                        Case "LiableSec44AAflg"
                            ' Only an exact upper-case "Y" counts as yes; "y", an empty value or
                            ' anything else sets "No".
                            If GenChildNode.InnerText = "Y" Then
                                cboSec44AAYesNo.Text = "Yes"
                            Else
                                cboSec44AAYesNo.Text = "No"
                            End If

                        Case "LiableSec44ABflg"
                            If GenChildNode.InnerText = "Y" Then
                                cboSec44ABabYesNo.Text = "Yes"
                            Else
                                cboSec44ABabYesNo.Text = "No"
                            End If

                        Case "AuditedByAccountantFlg"
                            If GenChildNode.InnerText = "Y" Then
                                cboAccountant.Text = "Yes"
                            Else
                                cboAccountant.Text = "No"
                            End If

                        ' AuditInfo fills single text boxes, not a grid, so a second AuditInfo
                        ' element would overwrite the first one's values.
                        Case "AuditInfo"
                            If GenChildNode.HasChildNodes Then
                                Dim AuditInfoChildNode As XmlNode
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    AuditInfoChildNode = GenChildNode.ChildNodes(j)
                                    If AuditInfoChildNode Is Nothing Then
                                    Else
                                        Select Case AuditInfoChildNode.Name.Replace(strVar, "")
                                            Case "AuditReportFurnishDate"
                                                ' IsDate guards CDate so that unparseable text
                                                ' leaves the box unchanged. Both calls follow the
                                                ' current culture, and the result is reformatted so
                                                ' a year-month-day value becomes day/month/year text
                                                ' in the mask.
                                                If IsDate(AuditInfoChildNode.InnerText) Then mskFurnishingDate.Text = CDate(AuditInfoChildNode.InnerText).ToString("dd/MM/yyyy")
                                            Case "AuditorName"
                                                txtAuditorName.Text = AuditInfoChildNode.InnerText
                                            Case "AuditorMemNo"
                                                txtAuditorMembershipNo.Text = AuditInfoChildNode.InnerText
                                            Case "AudFrmName"
                                                txtAuditorNameProprietorshipFirm.Text = AuditInfoChildNode.InnerText
                                            Case "AudFrmPAN"
                                                ' The raw text is assigned to the masked box;
                                                ' characters the mask rejects are handled by the
                                                ' control, not checked here.
                                                mskAuditorPAN.Text = AuditInfoChildNode.InnerText
                                            Case "AuditDate"
                                                If IsDate(AuditInfoChildNode.InnerText) Then mskDateofAuditReport1.Text = CDate(AuditInfoChildNode.InnerText).ToString("dd/MM/yyyy")
                                        End Select
                                    End If
                                Next
                            End If

                        ' Each AuditDetails element becomes one row of the audit-section grid,
                        ' indexed by ProprietorCnt.
                        Case "AuditDetails"
                            If GenChildNode.HasChildNodes Then
                                ' cbo92E is also set to "No" by an empty HoldingStatus element
                                ' further down, so whichever of those elements comes last decides
                                ' its final value.
                                cbo92E.Text = "Yes"
                                Dim AuditDetailsChildNode As XmlNode
                                ' Growth keeps one spare row below the row being written. For
                                ' example, with RowCount 3 and counter 2, 2 >= 2 raises RowCount
                                ' to 4, leaving row 3 empty. The row is added even if none of the
                                ' children below match.
                                If ProprietorCnt >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount += 1
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    AuditDetailsChildNode = GenChildNode.ChildNodes(j)
                                    If AuditDetailsChildNode Is Nothing Then
                                    Else
                                        Select Case AuditDetailsChildNode.Name.Replace(strVar, "")
                                            Case "AuditedSection"
                                                ' Column 0 holds the audited section text, and
                                                ' column 1 holds the reformatted audit date.
                                                sprAuditSec_Sheet1.Cells(ProprietorCnt, 0).Text = AuditDetailsChildNode.InnerText
                                            Case "DateOfAudit"
                                                If IsDate(AuditDetailsChildNode.InnerText) Then sprAuditSec_Sheet1.Cells(ProprietorCnt, 1).Text = CDate(AuditDetailsChildNode.InnerText).ToString("dd/MM/yyyy")
                                        End Select
                                    End If
                                Next
                                ' The cursor advances only for elements that had children, so an
                                ' empty AuditDetails element consumes no row.
                                ProprietorCnt += 1
                            Else
                                cbo92E.Text = "No"
                            End If


                        ' HoldingCompDetail and SubsidiaryCompDetail children share one grid and
                        ' one cursor. Holding and subsidiary rows are therefore interleaved in
                        ' document order.
                        Case "HoldingStatus"
                            If GenChildNode.HasChildNodes Then
                                Dim HoldingStatusChildNode As XmlNode
                                ' SearchCnt is local to this case and restarts at 0 for each
                                ' HoldingStatus element, so a second such element writes over the
                                ' first one's rows.
                                Dim SearchCnt As Integer = 0
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    HoldingStatusChildNode = GenChildNode.ChildNodes(j)
                                    If HoldingStatusChildNode Is Nothing Then
                                    Else
                                        Select Case HoldingStatusChildNode.Name.Replace(strVar, "")
                                            Case "NatOfCompFlg"
                                                ' The flag is treated as 1-based, so "2" selects
                                                ' index 1. Text that CInt cannot convert raises an
                                                ' error that is skipped, leaving the selection
                                                ' unchanged.
                                                cboHoldingStatus.SelectedIndex = CInt(HoldingStatusChildNode.InnerText) - 1
                                            Case "HoldingCompDetail"
                                                ' The spare row is added before HasChildNodes is
                                                ' checked. An empty detail element can therefore
                                                ' still grow the grid without advancing SearchCnt.
                                                If SearchCnt >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                                                If HoldingStatusChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To HoldingStatusChildNode.ChildNodes.Count - 1
                                                        If HoldingStatusChildNode.ChildNodes(k) Is Nothing Then
                                                        Else
                                                            If HoldingStatusChildNode.ChildNodes(k).HasChildNodes Then
                                                                For l As Integer = 0 To HoldingStatusChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                    ' Fields sit two levels below the detail element, so
                                                                    ' every field in every child group of one detail
                                                                    ' element writes into the same row, SearchCnt.
                                                                    Select Case HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            ' An empty holding name leaves columns 0 and 2
                                                                            ' untouched, but the PAN, address and percentage of
                                                                            ' that group are still written.
                                                                            If (HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText <> "") Then
                                                                                sprHoldingStatus_Sheet1.Cells(SearchCnt, 0).Text = "Holding"
                                                                                sprHoldingStatus_Sheet1.Cells(SearchCnt, 2).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Else
                                                                            End If
                                                                        Case "CompPAN"
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 1).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                        Case "AddressDetail"
                                                                            ' Address parts are taken by position, not by name:
                                                                            ' children 0 and 1 go to columns 3 and 4, child 2
                                                                            ' goes through DecodeState into column 5, and child
                                                                            ' 3 goes to column 6. With fewer than four parts,
                                                                            ' the XmlNodeList indexer returns Nothing, and the
                                                                            ' resulting error on InnerText is skipped.
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 3).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 4).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 5).Text = DecodeState(HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 6).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(3).InnerText
                                                                        Case "CompSharePercent"
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 7).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                    End Select

                                                                Next
                                                            End If

                                                        End If
                                                    Next
                                                    ' The row advances once per detail element that had
                                                    ' children, however many child groups it contained.
                                                    SearchCnt += 1
                                                End If

                                            ' Same column layout as the holding branch. Column 0
                                            ' is labelled "Subsidiary" instead of "Holding".
                                            Case "SubsidiaryCompDetail"
                                                If SearchCnt >= sprHoldingStatus_Sheet1.RowCount - 1 Then sprHoldingStatus_Sheet1.RowCount += 1
                                                If HoldingStatusChildNode.HasChildNodes Then
                                                    For k As Integer = 0 To HoldingStatusChildNode.ChildNodes.Count - 1
                                                        If HoldingStatusChildNode.ChildNodes(k) Is Nothing Then
                                                        Else
                                                            If HoldingStatusChildNode.ChildNodes(k).HasChildNodes Then
                                                                For l As Integer = 0 To HoldingStatusChildNode.ChildNodes(k).ChildNodes.Count - 1
                                                                    Select Case HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            If (HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText <> "") Then
                                                                                sprHoldingStatus_Sheet1.Cells(SearchCnt, 0).Text = "Subsidiary"
                                                                                sprHoldingStatus_Sheet1.Cells(SearchCnt, 2).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                            Else
                                                                                ' Unlike the holding branch, an empty subsidiary
                                                                                ' name leaves the inner field loop. The fields after
                                                                                ' it in that group are not read, yet SearchCnt still
                                                                                ' advances after the outer loop.
                                                                                Exit For
                                                                            End If
                                                                        Case "CompPAN"
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 1).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                        Case "AddressDetail"
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 3).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(0).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 4).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(1).InnerText
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 5).Text = DecodeState(HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(2).InnerText)
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 6).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).ChildNodes(3).InnerText
                                                                        Case "CompSharePercent"
                                                                            sprHoldingStatus_Sheet1.Cells(SearchCnt, 7).Text = HoldingStatusChildNode.ChildNodes(k).ChildNodes(l).InnerText
                                                                    End Select

                                                                Next
                                                            End If

                                                        End If
                                                    Next
                                                    SearchCnt += 1
                                                End If


                                        End Select
                                    End If
                                Next
                            Else
                                ' Reached only when HoldingStatus has no children; it writes the
                                ' same combo as the AuditDetails case.
                                cbo92E.Text = "No"
                            End If

                        ' Each BusOrganisation element fills one row of the business grid, with
                        ' the type in column 0, PAN in column 1, name in column 2 and the address
                        ' in columns 3–6.
                        Case "BusOrganisation"
                            If GenChildNode.HasChildNodes Then
                                ' Same spare-row growth as the audit-section grid, applied per
                                ' BusOrganisation element before its children are read.
                                If BusOrgCnt >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount += 1
                                Dim BusOrganisationChildNode As XmlNode
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    BusOrganisationChildNode = GenChildNode.ChildNodes(j)
                                    If BusOrganisationChildNode Is Nothing Then
                                    Else
                                        Select Case BusOrganisationChildNode.Name.Replace(strVar, "")
                                            Case "BusOrgType"
                                                ' strPerson is reset before mapping so that no
                                                ' earlier row's value can leak into this one.
                                                strPerson = String.Empty
                                                Select Case BusOrganisationChildNode.InnerText
                                                    Case "AMALGAMATING"
                                                        strPerson = "Amalgamating"
                                                    Case "AMALGAMATED"
                                                        strPerson = "Amalgamated"
                                                    Case "DEMERGED"
                                                        strPerson = "Demerged"
                                                    Case "RESULTING"
                                                        strPerson = "Resulting"
                                                    Case Else
                                                        ' An unrecognised type code leaves the loop over
                                                        ' this organisation's children. Its remaining fields
                                                        ' and its type cell stay unwritten, while BusOrgCnt
                                                        ' still advances below.
                                                        Exit For
                                                End Select
                                                ' Only the four upper-case codes above reach this
                                                ' line, so column 0 receives title-case text.
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 0).Text = strPerson
                                            Case "CompName"
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 2).Text = BusOrganisationChildNode.InnerText
                                            Case "BusOrgPAN"
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 1).Text = BusOrganisationChildNode.InnerText
                                            Case "AddressDetail"
                                                ' Positional address parts go into the same columns
                                                ' 3–6 layout as the holding grid, with child 2
                                                ' passed through DecodeState.
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 3).Text = BusOrganisationChildNode.ChildNodes(0).InnerText
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 4).Text = BusOrganisationChildNode.ChildNodes(1).InnerText
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 5).Text = DecodeState(BusOrganisationChildNode.ChildNodes(2).InnerText)
                                                sprBusiness_Sheet1.Cells(BusOrgCnt, 6).Text = BusOrganisationChildNode.ChildNodes(3).InnerText
                                        End Select
                                    End If
                                Next
                                ' Advances once per non-empty BusOrganisation element, including
                                ' one whose type code was rejected.
                                BusOrgCnt += 1
                            End If

                        ' One row per KeyPersons element, with name in column 0, designation in 1,
                        ' PAN in 2, address in 3–6 and the director id in 7.
                        Case "KeyPersons"
                            If GenChildNode.HasChildNodes Then
                                ' Same spare-row rule as the other repeating grids, keyed on
                                ' KeyPerCnt.
                                If KeyPerCnt >= sprKeyPersons_Sheet1.RowCount - 1 Then sprKeyPersons_Sheet1.RowCount += 1
                                Dim KeyPersonsChildNode As XmlNode
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    KeyPersonsChildNode = GenChildNode.ChildNodes(j)
                                    If KeyPersonsChildNode Is Nothing Then
                                    Else
                                        Select Case KeyPersonsChildNode.Name.Replace(strVar, "")
                                            Case "PersonName"
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 0).Text = KeyPersonsChildNode.InnerText
                                            Case "Designation"
                                                ' Short codes are expanded to display text. A code
                                                ' not listed leaves column 1 as it was.
                                                Select Case KeyPersonsChildNode.InnerText
                                                    Case "MD"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Managing Director"
                                                    Case "DIR"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Director"
                                                    Case "SEC"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Secretary"
                                                    Case "CEO"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Chief Executive Officer"
                                                    Case "CFO"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Chief Financial officer"
                                                    Case "MGR"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Manager"
                                                    Case "OPO"
                                                        sprKeyPersons_Sheet1.Cells(KeyPerCnt, 1).Text = "Any other Principal Officer"
                                                End Select
                                            Case "AddressDetail"
                                                ' Address parts are read by position into columns
                                                ' 3–6, with the third part passed through
                                                ' DecodeState.
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 3).Text = KeyPersonsChildNode.ChildNodes(0).InnerText
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 4).Text = KeyPersonsChildNode.ChildNodes(1).InnerText
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 5).Text = DecodeState(KeyPersonsChildNode.ChildNodes(2).InnerText)
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 6).Text = KeyPersonsChildNode.ChildNodes(3).InnerText
                                            Case "KeyPerPAN"
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 2).Text = KeyPersonsChildNode.InnerText
                                            Case "DirectorIdNo"
                                                sprKeyPersons_Sheet1.Cells(KeyPerCnt, 7).Text = KeyPersonsChildNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The cursor advances only for elements that had children.
                                KeyPerCnt += 1
                            End If

                        ' One row per ShareHolderInfo element, with name in column 0, PAN in 1,
                        ' address in 2–5, percentage in 6 and the director id in 7.
                        Case "ShareHolderInfo"
                            If GenChildNode.HasChildNodes Then
                                ' Same spare-row rule, keyed on ShareHldCnt.
                                If ShareHldCnt >= sprShareHolder_Sheet1.RowCount - 1 Then sprShareHolder_Sheet1.RowCount += 1
                                Dim ShareHolderInfoChildNode As XmlNode
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    ShareHolderInfoChildNode = GenChildNode.ChildNodes(j)
                                    If ShareHolderInfoChildNode Is Nothing Then
                                    Else
                                        Select Case ShareHolderInfoChildNode.Name.Replace(strVar, "")
                                            Case "ShareHolderInfoName"
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 0).Text = ShareHolderInfoChildNode.InnerText
                                            Case "ShareHolderPAN"
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 1).Text = ShareHolderInfoChildNode.InnerText
                                            Case "AddressDetail"
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 2).Text = ShareHolderInfoChildNode.ChildNodes(0).InnerText
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 3).Text = ShareHolderInfoChildNode.ChildNodes(1).InnerText
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 4).Text = DecodeState(ShareHolderInfoChildNode.ChildNodes(2).InnerText)
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 5).Text = ShareHolderInfoChildNode.ChildNodes(3).InnerText
                                            Case "PercentageOfShare"
                                                ' Val reads the leading numeric part of the text, so
                                                ' "25.5" gives 25.5 and non-numeric text gives 0.
                                                ' The number is then converted implicitly to cell
                                                ' text.
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 6).Text = Val(ShareHolderInfoChildNode.InnerText)
                                            Case "DirectorIdNo"
                                                sprShareHolder_Sheet1.Cells(ShareHldCnt, 7).Text = ShareHolderInfoChildNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The cursor advances only for elements that had children.
                                ShareHldCnt += 1
                            End If

                        ' Each recognised flag maps to a fixed row (0–6) of the nature-of-company
                        ' grid, and its Yes/No text goes into column 1.
                        Case "NatureOfComp"
                            If GenChildNode.HasChildNodes Then
                                Dim NatureOFCompanyChildNode As XmlNode
                                ' rowcntr is set to -1 once per NatureOfComp element, not per
                                ' child. A child matching no case after a matched one therefore
                                ' writes into the previous matched row; only before the first
                                ' match does -1 suppress the write.
                                Dim rowcntr As Integer = -1
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    NatureOFCompanyChildNode = GenChildNode.ChildNodes(j)
                                    If NatureOFCompanyChildNode Is Nothing Then
                                    Else
                                        Select Case NatureOFCompanyChildNode.Name.Replace(strVar, "")
                                            Case "PubSectCompUs2_36AFlg"
                                                rowcntr = 0
                                            Case "RBICompFlg"
                                                rowcntr = 1
                                            Case "CompLes40PercSharGovRBIFlg"
                                                rowcntr = 2
                                            Case "BankCompUs5Flg"
                                                rowcntr = 3
                                            Case "SchedBankOfRBIActFlg"
                                                rowcntr = 4
                                            Case "CompWithIRDARegisterFlg"
                                                rowcntr = 5
                                            Case "NonBankFIICompFlg"
                                                rowcntr = 6
                                        End Select

                                        If Not rowcntr = -1 Then
                                            ' As with the other flags, only an exact "Y" gives
                                            ' "Yes".
                                            If NatureOFCompanyChildNode.InnerText = "Y" Then
                                                sprNatureOFCompany_Sheet1.Cells(rowcntr, 1).Text = "Yes"
                                            Else
                                                sprNatureOFCompany_Sheet1.Cells(rowcntr, 1).Text = "No"
                                            End If
                                        End If

                                    End If
                                Next

                            End If

                        ' Business activities are written at row j, the child's own position, so a
                        ' non-Business child leaves its row untouched.
                        Case "NatOfBus"
                            If GenChildNode.HasChildNodes Then
                                ' The sheet is resized only when there are more than five
                                ' children; otherwise the existing row count is relied on. Rows
                                ' are never reduced below the current count unless the child count
                                ' is larger than five and still smaller.
                                If GenChildNode.ChildNodes.Count > 5 Then sprBusinessActivity_Sheet1.RowCount = GenChildNode.ChildNodes.Count
                                For j As Integer = 0 To GenChildNode.ChildNodes.Count - 1
                                    If GenChildNode.ChildNodes(j) Is Nothing Then
                                    Else
                                        Select Case GenChildNode.ChildNodes(j).Name.Replace(strVar, "")
                                            Case "Business"
                                                ' Child 0 of the Business element goes to column 0.
                                                ' The second child is a group whose first part goes
                                                ' to column 1, with optional second and third parts
                                                ' going to columns 2 and 3.
                                                sprBusinessActivity_Sheet1.Cells(j, 0).Text = GenChildNode.ChildNodes(j).ChildNodes(0).InnerText
                                                sprBusinessActivity_Sheet1.Cells(j, 1).Text = GenChildNode.ChildNodes(j).ChildNodes(1).ChildNodes(0).InnerText
                                                ' The XmlNodeList indexer returns Nothing for an
                                                ' index past the end, so these checks skip absent
                                                ' optional parts instead of relying on the error
                                                ' handler.
                                                If Not GenChildNode.ChildNodes(j).ChildNodes(1).ChildNodes(1) Is Nothing Then sprBusinessActivity_Sheet1.Cells(j, 2).Text = GenChildNode.ChildNodes(j).ChildNodes(1).ChildNodes(1).InnerText
                                                If Not GenChildNode.ChildNodes(j).ChildNodes(1).ChildNodes(2) Is Nothing Then sprBusinessActivity_Sheet1.Cells(j, 3).Text = GenChildNode.ChildNodes(j).ChildNodes(1).ChildNodes(2).InnerText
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
