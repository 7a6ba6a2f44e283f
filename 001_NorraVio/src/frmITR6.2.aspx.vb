' Reads one section of an XML return document and copies its values into this form's combo boxes,
' text boxes, check box and grid sheets. ImportPartA_GEN2 finds the section by a
' namespace-prefixed name, walks its direct children in document order, and picks a branch by each
' child's name once the prefix is removed. Repeating groups such as audit sections, holding and
' subsidiary companies, business reorganisations, key persons, shareholders and owners each fill
' one grid row per element. Row counters track those rows and exist only for the length of one
' call. Y/N flags become Yes/No text, dates are rewritten day first, and state and country codes
' pass through TPITRMod1.DecodeState and GetCountryName. When a statement fails it is skipped, so
' a short or malformed node leaves the affected controls as they were and the walk goes on.
Imports System.Xml
Imports System.Drawing.Printing
Imports System.Data.SqlClient
Imports OpenQA.Selenium
Imports OpenQA.Selenium.Chrome
Imports word = Microsoft.Office.Interop.Word
Imports Syncfusion.DocIO.DLS
Imports Syncfusion.DocIO
Partial Public Class frmITR6_19
    Inherits Form

    ''' <summary>
    ''' Fills the form from the first element anywhere in XmlDoc whose qualified name is strVar
    ''' followed by RootNodeName, resolved through nsmgr. strVar serves as the XPath prefix and is
    ''' also removed from every child name before matching. With strVar "p:", a child named
    ''' "p:AuditInfo" is therefore handled as "AuditInfo". Sections driven by counters write from
    ''' row 0 on every call. The subsidiary and foreign parent sections instead compute their row
    ''' from the rows already filled. Children whose names match no case are ignored.
    ''' </summary>
    Private Sub ImportPartA_GEN2(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With this handler, a failing statement is skipped and execution resumes at the next one.
        ' Such a failure can be InnerText read on a missing child, CDate on unparseable text, or
        ' an index the combo rejects. One bad field therefore never stops the rest of the import,
        ' but it leaves no trace either.
        On Error Resume Next
        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match, so a second element with the same name is never read by this call.
        Dim RootNode As XmlNode = XmlDoc.SelectSingleNode("//" + strVar + RootNodeName, nsmgr)

        ' When the section is absent the method returns before touching any control, so earlier
        ' form content stays as it was.
        If RootNode Is Nothing Then
            Exit Sub
        End If

        ' Assigning Nothing to an Integer gives 0, so each of these row counters starts at the
        ' first grid row on every call. A counter advances by one after its group element is
        ' processed, so the Nth group of a kind fills row N-1.
        Dim AuditSecCntr As Integer = Nothing
        Dim AuditReptCntr As Integer = Nothing
        Dim BusRow As Integer = Nothing
        Dim KeyPersonRow As Integer = Nothing
        Dim ShareHolderRow As Integer = Nothing
        Dim OwnershipRow As Integer = Nothing

        If RootNode.HasChildNodes Then
            Dim RootNodeChildnode As XmlNode
            ' Children are visited in document order. That order sets the row order in the grids
            ' and decides which write wins when two elements target the same control or cell.
            For i As Integer = 0 To RootNode.ChildNodes.Count - 1
                RootNodeChildnode = RootNode.ChildNodes(i)
                If RootNodeChildnode IsNot Nothing Then
                ' Prefix removal uses Replace, which removes every occurrence of strVar in the
                ' name and not only a leading one. This same step is used before every Select Case
                ' in the method.
                Select Case RootNodeChildnode.Name.Replace(strVar, "")
                    Case "LiableSec44AAflg"
                        ' Only the exact text "Y" gives Yes, and "N", an empty value or any other
                        ' text gives No. The same rule holds for the two flags that follow.
                        If RootNodeChildnode.InnerText = "Y" Then
                            cboSec44AAYesNo.Text = "Yes"
                        Else
                            cboSec44AAYesNo.Text = "No"
                        End If
                        Exit Select
                    Case "LiableSec44ABflg"
                        If RootNodeChildnode.InnerText = "Y" Then
                            cboSec44ABabYesNo.Text = "Yes"
                        Else
                            cboSec44ABabYesNo.Text = "No"
                        End If
                        Exit Select
                    Case "AuditedByAccountantFlg"
                        If RootNodeChildnode.InnerText = "Y" Then
                            cboAccountant.Text = "Yes"
                        Else
                            cboAccountant.Text = "No"
                        End If
                        Exit Select
                    ' AuditInfo holds single values rather than a repeating group, so its fields
                    ' go to fixed text boxes. They are matched by name, and a later AuditInfo
                    ' element overwrites an earlier one.
                    Case "AuditInfo"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim AuditChildNode As XmlNode
                            For j As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                AuditChildNode = RootNodeChildnode.ChildNodes(j)
                                If AuditChildNode IsNot Nothing Then
                                Select Case AuditChildNode.Name.Replace(strVar, "")
                                    Case "AuditReportFurnishDate"
                                        ' IsDate guards the conversion, so an unrecognised value
                                        ' leaves the masked box unchanged. CDate parses by the
                                        ' current culture, and the result is written day first
                                        ' with slashes, so a year-month-day value comes out as
                                        ' dd/MM/yyyy.
                                        If IsDate(AuditChildNode.InnerText) Then
                                            mskFurnishingDate.Text = CDate(AuditChildNode.InnerText).ToString("dd/MM/yyyy")
                                        End If
                                        Exit Select
                                    Case "AuditorName"
                                        txtAuditorName.Text = AuditChildNode.InnerText
                                        Exit Select
                                    Case "AuditorMemNo"
                                        txtAuditorMembershipNo.Text = AuditChildNode.InnerText
                                        Exit Select
                                    Case "AudFrmRegNo"
                                        txtAuditFirmRegNo.Text = AuditChildNode.InnerText
                                        Exit Select
                                    Case "AudFrmName"
                                        txtAuditorNameProprietorshipFirm.Text = AuditChildNode.InnerText
                                        Exit Select
                                    Case "AudFrmPAN"
                                        mskAuditorPAN.Text = AuditChildNode.InnerText
                                        Exit Select
                                    Case "AuditDate"
                                        If IsDate(AuditChildNode.InnerText) Then
                                            mskDateofAuditReport1.Text = CDate(AuditChildNode.InnerText).ToString("dd/MM/yyyy")
                                        End If
                                        Exit Select

                                End Select
                                End If
                            Next
                        End If
                        Exit Select
                    Case "LiableSec92Eflg"
                        ' The Integer 1 or 0 from If is converted to Boolean on assignment, 1
                        ' becoming True and 0 False, so only "Y" ticks the box.
                        chk92E.Checked = If(RootNodeChildnode.InnerText = "Y", 1, 0)
                        Exit Select
                    Case "AuditDetails92E"
                        ' This field has only a non-empty test and no IsDate check. Text that
                        ' CDate cannot parse raises an error that the handler skips, leaving
                        ' msk92E unchanged. The output uses hyphens, dd-MM-yyyy, unlike the slash
                        ' format of the other dates.
                        If RootNodeChildnode.InnerText <> "" Then
                            msk92E.Text = Format(CDate(RootNodeChildnode.InnerText), "dd-MM-yyyy")

                        End If
                        Exit Select
                    ' Each AuditDetails element is one audited section and fills row AuditSecCntr
                    ' of sprAuditSec_Sheet1. An element with children also sets cbo92E to Yes. An
                    ' empty one sets it to No and uses no row.
                    Case "AuditDetails"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim Sec44Node As XmlNode
                            cbo92E.Text = "Yes"
                            ' The sheet grows by one row when the counter reaches its last row,
                            ' which keeps a spare row after the one being written. With RowCount 3
                            ' and counter 2, the test 2 >= 2 raises RowCount to 4 before row 2 is
                            ' filled.
                            If AuditSecCntr >= sprAuditSec_Sheet1.RowCount - 1 Then
                                sprAuditSec_Sheet1.RowCount += 1
                            End If
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                Sec44Node = RootNodeChildnode.ChildNodes(a)
                                If Sec44Node IsNot Nothing Then
                                    Select Case Sec44Node.Name.Replace(strVar, "")
                                        Case "AuditedSection"
                                            ' Column 0 holds the audited section and column 1 the
                                            ' audit date. A date that IsDate rejects leaves its
                                            ' cell as it was.
                                            sprAuditSec_Sheet1.Cells(AuditSecCntr, 0).Text = Sec44Node.InnerText
                                            Exit Select
                                        Case "DateOfAudit"
                                            If IsDate(Sec44Node.InnerText) Then
                                                sprAuditSec_Sheet1.Cells(AuditSecCntr, 1).Text = CDate(Sec44Node.InnerText).ToString("dd/MM/yyyy")
                                            End If

                                            Exit Select
                                    End Select
                                End If
                            Next
                            ' The counter is incremented once per element, after all its fields,
                            ' so the next AuditDetails element goes to the following row.
                            AuditSecCntr += 1
                        Else
                            cbo92E.Text = "No"
                        End If
                        Exit Select
                    ' Each AuditReportDetails element fills row AuditReptCntr of
                    ' sprAuditReport_Sheet1. The act goes to column 0, the section to column 1,
                    ' the date to column 2 and the other-act text to column 3.
                    Case "AuditReportDetails"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim Sec44Node As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                Sec44Node = RootNodeChildnode.ChildNodes(a)
                                ' This check runs for every child, but the counter does not change
                                ' inside the loop, so the sheet grows at most once per element.
                                ' With counter 2 and RowCount 3, the first child raises RowCount
                                ' to 4, and for later children 2 >= 3 is false.
                                If AuditReptCntr >= sprAuditReport_Sheet1.RowCount - 1 Then
                                    sprAuditReport_Sheet1.RowCount += 1
                                End If
                                If Sec44Node IsNot Nothing Then
                                    Select Case Sec44Node.Name.Replace(strVar, "")
                                        Case "AuditReportAct"
                                            sprAuditReport_Sheet1.Cells(AuditReptCntr, 0).Value = Sec44Node.InnerText
                                            Exit Select
                                        Case "AuditReportActOthers"
                                            sprAuditReport_Sheet1.Cells(AuditReptCntr, 3).Text = Sec44Node.InnerText
                                            Exit Select
                                        Case "AuditReportSection"
                                            sprAuditReport_Sheet1.Cells(AuditReptCntr, 1).Text = Sec44Node.InnerText
                                            Exit Select
                                        Case "AuditReportDate"
                                            If IsDate(Sec44Node.InnerText) Then
                                                sprAuditReport_Sheet1.Cells(AuditReptCntr, 2).Text = CDate(Sec44Node.InnerText).ToString("dd/MM/yyyy")

                                            End If
                                            Exit Select
                                    End Select
                                End If
                            Next
                            AuditReptCntr += 1
                        End If
                    ' HoldingStatus carries the company's holding classification plus repeating
                    ' holding-company and subsidiary entries. HoldingCompRows1 is declared inside
                    ' this branch, so holding rows restart at 0 for each HoldingStatus element.
                    Case "HoldingStatus"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim HoldingStatusNode As XmlNode
                            Dim HoldingCompRows1 As Integer = 0
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                HoldingStatusNode = RootNodeChildnode.ChildNodes(a)
                                If HoldingStatusNode IsNot Nothing Then
                                    Select Case HoldingStatusNode.Name.Replace(strVar, "")
                                        Case "NatOfCompFlg"
                                            If HoldingStatusNode.InnerText <> "" Then
                                                ' The flag is treated as a 1-based position in
                                                ' cboHoldingStatus, so "1" selects the first item
                                                ' and "3" the third. "0" gives index -1, which
                                                ' clears the selection. Non-numeric text makes CInt
                                                ' fail, and the line is skipped.
                                                cboHoldingStatus.SelectedIndex = CInt(HoldingStatusNode.InnerText) - 1
                                            End If

                                            Exit Select
                                        ' Each HoldingCompDetail becomes one row of
                                        ' sprHoldingStatus_Sheet1. Its fields are read two levels
                                        ' down, from the children of each child of this element.
                                        Case "HoldingCompDetail"

                                            ' This is the same spare-row rule as the audit sheets.
                                            ' Growth happens before the entry is checked for
                                            ' children, so even an empty entry can add a row.
                                            If HoldingCompRows1 >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                                                sprHoldingStatus_Sheet1.RowCount += 1
                                            End If

                                            If HoldingStatusNode.HasChildNodes Then

                                                ' Every child of HoldingCompDetail is visited, and
                                                ' within each child every field. Fields from several
                                                ' children therefore all land on row
                                                ' HoldingCompRows1, and a later one overwrites an
                                                ' earlier one in the same column.
                                                For c As Integer = 0 To HoldingStatusNode.ChildNodes.Count - 1
                                                    If HoldingStatusNode.ChildNodes(c) IsNot Nothing Then

                                                        If HoldingStatusNode.ChildNodes(c).HasChildNodes Then
                                                            For d As Integer = 0 To HoldingStatusNode.ChildNodes(c).ChildNodes.Count - 1
                                                                Select Case HoldingStatusNode.ChildNodes(c).ChildNodes(d).Name.Replace(strVar, "")
                                                                    Case "CompName"
                                                                        If HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText <> "" Then
                                                                            sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 1).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Else
                                                                            ' Continue For applies to the innermost loop, the
                                                                            ' one over fields. An empty company name therefore
                                                                            ' only leaves column 1 unwritten, and the PAN,
                                                                            ' address and share fields of the same entry are
                                                                            ' still filled.
                                                                            Continue For
                                                                        End If
                                                                        Exit Select
                                                                    Case "CompPAN"
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 0).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Exit Select
                                                                    Case "AddressDetailWithZipCode"

                                                                        ' The address is read by position, not by name.
                                                                        ' Child 0 goes to column 2, child 1 to column 3,
                                                                        ' child 2 is decoded as a state into column 4, and
                                                                        ' child 4 goes to column 5. Child 3 is the country
                                                                        ' code, and child 5 goes to column 9. A missing
                                                                        ' child makes its line fail and be skipped, leaving
                                                                        ' that cell as it was.
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 2).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(0).InnerText
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 3).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(1).InnerText
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 4).Text = TPITRMod1.DecodeState(HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(2).InnerText)
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 5).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(4).InnerText
                                                                        ' Column 7 shows the GetCountryName result joined to
                                                                        ' the raw code by a hyphen, so code X appears as
                                                                        ' that result followed by "-X". Column 8 keeps the
                                                                        ' bare code.
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 7).Text = GetCountryName(HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText) + "-" + HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 8).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 9).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(5).InnerText

                                                                        Exit Select
                                                                    Case "CompSharePercent"
                                                                        ' The share percentage is copied as text into column
                                                                        ' 6 without conversion, unlike the Val step used for
                                                                        ' shareholders and owners.
                                                                        sprHoldingStatus_Sheet1.Cells(HoldingCompRows1, 6).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Exit Select
                                                                End Select

                                                            Next
                                                        End If
                                                    End If
                                                Next
                                                ' The row advances only when the entry had children.
                                                ' An empty HoldingCompDetail does not move the row,
                                                ' though the sheet may already have grown for it.
                                                HoldingCompRows1 += 1
                                            End If

                                            Exit Select

                                        ' Subsidiary entries take their row from NonEmptyRowCount
                                        ' rather than from a counter. With two filled rows, for
                                        ' example, the entry goes to row index 2. The row variable
                                        ' is shared with the holding entries, so a
                                        ' HoldingCompDetail that follows in the same HoldingStatus
                                        ' continues from the row number set here.
                                        Case "SubsidiaryCompDetail"
                                            If HoldingStatusNode.HasChildNodes Then
                                                HoldingCompRows1 = sprSubsidaryStatus_Sheet1.NonEmptyRowCount
                                                ' A negative count is clamped to row 0 before it is
                                                ' used as a row index.
                                                If HoldingCompRows1 < 0 Then
                                                    HoldingCompRows1 = 0
                                                End If
                                                ' The subsidiary sheet grows by one when the chosen
                                                ' row is its last row, which keeps a spare row after
                                                ' it.
                                                If HoldingCompRows1 >= sprSubsidaryStatus_Sheet1.RowCount - 1 Then
                                                    sprSubsidaryStatus_Sheet1.RowCount += 1
                                                End If
                                                ' No increment follows this loop. Each subsidiary
                                                ' entry recomputes its row from NonEmptyRowCount
                                                ' when it starts.
                                                For c As Integer = 0 To HoldingStatusNode.ChildNodes.Count - 1
                                                    If HoldingStatusNode.ChildNodes(c) IsNot Nothing Then

                                                        If HoldingStatusNode.ChildNodes(c).HasChildNodes Then
                                                            For d As Integer = 0 To HoldingStatusNode.ChildNodes(c).ChildNodes.Count - 1
                                                                Select Case HoldingStatusNode.ChildNodes(c).ChildNodes(d).Name.Replace(strVar, "")
                                                                    Case "CompName"
                                                                        If HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText <> "" Then
                                                                            sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 1).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Else
                                                                            ' Exit For leaves the loop over fields. An entry
                                                                            ' with an empty name therefore stops writing any
                                                                            ' fields that come after the name in document order,
                                                                            ' while fields written before it stay.
                                                                            Exit For
                                                                        End If
                                                                        Exit Select
                                                                    Case "CompPAN"
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 0).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Exit Select
                                                                    Case "AddressDetailWithZipCode"

                                                                        ' This is the same positional address layout as for
                                                                        ' holding companies, on the subsidiary sheet and
                                                                        ' with the same columns.
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 2).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(0).InnerText
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 3).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(1).InnerText
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 4).Text = TPITRMod1.DecodeState(HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(2).InnerText)
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 5).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(4).InnerText
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 7).Text = GetCountryName(HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText) + "-" + HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 8).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(3).InnerText
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 9).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).ChildNodes(5).InnerText

                                                                        Exit Select
                                                                    Case "CompSharePercent"
                                                                        sprSubsidaryStatus_Sheet1.Cells(HoldingCompRows1, 6).Text = HoldingStatusNode.ChildNodes(c).ChildNodes(d).InnerText
                                                                        Exit Select
                                                                End Select

                                                            Next
                                                        End If
                                                    End If
                                                Next

                                            End If
                                            Exit Select
                                    End Select
                                End If
                            Next
                        Else
                            ' An empty HoldingStatus element sets cbo92E to No, the same combo
                            ' that the AuditDetails branch sets. Whichever of these elements comes
                            ' later in document order decides its final text.
                            cbo92E.Text = "No"
                        End If
                        Exit Select
                    ' Each BusOrganisation element fills one row of sprBusiness_Sheet1 at BusRow.
                    ' The type goes to column 0, the PAN to 1, the name to 2, the address to
                    ' columns 3 to 9, and the reorganisation date to column 10.
                    Case "BusOrganisation"

                        If RootNodeChildnode.HasChildNodes Then
                            ' The sheet grows before any field is read, with the same spare-row
                            ' rule as the other grids.
                            If BusRow >= sprBusiness_Sheet1.RowCount - 1 Then
                                sprBusiness_Sheet1.RowCount += 1
                            End If
                            Dim BusNode As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                BusNode = RootNodeChildnode.ChildNodes(a)
                                If BusNode IsNot Nothing Then
                                    Select Case BusNode.Name.Replace(strVar, "")
                                        Case "BusOrgType"
                                            Dim BusOrgType As String = String.Empty
                                            ' Only the four upper-case codes are accepted, and
                                            ' they are shown in title case. Any other value leaves
                                            ' the field loop through Exit For, so later fields of
                                            ' that element are not written. BusRow still advances,
                                            ' and the partly filled row stays.
                                            If BusNode.InnerText = "AMALGAMATING" Then
                                                BusOrgType = "Amalgamating"
                                            ElseIf BusNode.InnerText = "AMALGAMATED" Then
                                                BusOrgType = "Amalgamated"
                                            ElseIf BusNode.InnerText = "DEMERGED" Then
                                                BusOrgType = "Demerged"
                                            ElseIf BusNode.InnerText = "RESULTING" Then
                                                BusOrgType = "Resulting"
                                            Else
                                                Exit For
                                            End If

                                            sprBusiness_Sheet1.Cells(BusRow, 0).Text = BusOrgType
                                            Exit Select
                                        Case "CompName"
                                            sprBusiness_Sheet1.Cells(BusRow, 2).Text = BusNode.InnerText
                                            Exit Select
                                        Case "BusOrgPAN"
                                            sprBusiness_Sheet1.Cells(BusRow, 1).Text = BusNode.InnerText
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            ' The address is positional, as for holding companies,
                                            ' but the columns differ. Child 4 goes to column 6,
                                            ' the country pair to columns 7 and 8, and child 5 to
                                            ' column 9.
                                            sprBusiness_Sheet1.Cells(BusRow, 3).Text = BusNode.ChildNodes(0).InnerText
                                            sprBusiness_Sheet1.Cells(BusRow, 4).Text = BusNode.ChildNodes(1).InnerText
                                            sprBusiness_Sheet1.Cells(BusRow, 5).Text = TPITRMod1.DecodeState(BusNode.ChildNodes(2).InnerText)
                                            sprBusiness_Sheet1.Cells(BusRow, 7).Text = GetCountryName(BusNode.ChildNodes(3).InnerText) + "-" + BusNode.ChildNodes(3).InnerText
                                            sprBusiness_Sheet1.Cells(BusRow, 8).Text = BusNode.ChildNodes(3).InnerText
                                            sprBusiness_Sheet1.Cells(BusRow, 6).Text = BusNode.ChildNodes(4).InnerText
                                            sprBusiness_Sheet1.Cells(BusRow, 9).Text = BusNode.ChildNodes(5).InnerText
                                            Exit Select
                                        Case "DateOfBusinessOrg"
                                            If IsDate(BusNode.InnerText) Then
                                                ' The reorganisation date goes to column 10 in
                                                ' dd/MM/yyyy form, and only when IsDate accepts it.
                                                sprBusiness_Sheet1.Cells(BusRow, 10).Text = CDate(BusNode.InnerText).ToString("dd/MM/yyyy")
                                            End If
                                            Exit Select
                                    End Select
                                End If
                            Next
                            BusRow += 1

                        End If
                        Exit Select
                    ' Each KeyPersons element fills one row of sprKeyPersons_Sheet1 at
                    ' KeyPersonRow. The row holds the name, designation, PAN, address, director
                    ' number and zip code.
                    Case "KeyPersons"
                        If RootNodeChildnode.HasChildNodes Then
                            If KeyPersonRow >= sprKeyPersons_Sheet1.RowCount - 1 Then
                                sprKeyPersons_Sheet1.RowCount += 1
                            End If
                            Dim KeyPeresonDetail As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                KeyPeresonDetail = RootNodeChildnode.ChildNodes(a)
                                If KeyPeresonDetail IsNot Nothing Then
                                    Select Case KeyPeresonDetail.Name.Replace(strVar, "")
                                        Case "PersonName"
                                            sprKeyPersons_Sheet1.Cells(KeyPersonRow, 0).Text = KeyPeresonDetail.InnerText
                                            Exit Select
                                        Case "Designation"
                                            ' The short designation code is expanded to its full
                                            ' title. A code not listed leaves column 1 unchanged.
                                            If KeyPeresonDetail.InnerText = "MD" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Managing Director"
                                            ElseIf KeyPeresonDetail.InnerText = "DIR" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Director"
                                            ElseIf KeyPeresonDetail.InnerText = "SEC" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Secretary"
                                            ElseIf KeyPeresonDetail.InnerText = "CEO" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Chief Executive Officer"
                                            ElseIf KeyPeresonDetail.InnerText = "CFO" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Chief Financial officer"
                                            ElseIf KeyPeresonDetail.InnerText = "MGR" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Manager"
                                            ElseIf KeyPeresonDetail.InnerText = "OPO" Then
                                                sprKeyPersons_Sheet1.Cells(KeyPersonRow, 1).Text = "Any other Principal Officer"
                                            End If
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            ' The cast yields the same node object as
                                            ' KeyPeresonDetail, so reading children through either
                                            ' reference below returns the same nodes. These
                                            ' address fields are matched by name, unlike the
                                            ' company addresses. Their order in the XML therefore
                                            ' does not matter, and missing ones are simply not
                                            ' written.
                                            Dim AddrDetail As XmlElement = CType(KeyPeresonDetail, XmlElement)
                                            For M As Integer = 0 To AddrDetail.ChildNodes.Count - 1
                                                Select Case AddrDetail.ChildNodes(M).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 3).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "CityOrTownOrDistrict"
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 4).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "StateCode"
                                                        ' The state code is decoded through
                                                        ' TPITRMod1.DecodeState before display, as in every
                                                        ' address in this method.
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 5).Text = TPITRMod1.DecodeState(AddrDetail.ChildNodes(M).InnerText)
                                                        Exit Select
                                                    Case "CountryCode"

                                                        ' Column 8 gets the country name joined by "-" to
                                                        ' the code, and column 9 gets the bare code.
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 8).Text = GetCountryName(KeyPeresonDetail.ChildNodes(M).InnerText) + "-" + KeyPeresonDetail.ChildNodes(M).InnerText
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 9).Text = KeyPeresonDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "PinCode"
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 6).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "ZipCode"
                                                        sprKeyPersons_Sheet1.Cells(KeyPersonRow, 10).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                End Select
                                            Next
                                            Exit Select
                                        Case "KeyPerPAN"
                                            sprKeyPersons_Sheet1.Cells(KeyPersonRow, 2).Text = KeyPeresonDetail.InnerText
                                            Exit Select
                                        Case "DirectorIdNo"
                                            sprKeyPersons_Sheet1.Cells(KeyPersonRow, 7).Text = KeyPeresonDetail.InnerText
                                            Exit Select
                                    End Select
                                End If
                            Next
                            KeyPersonRow += 1

                        End If
                        Exit Select
                    ' Each ShareHolderInfo element fills one row of sprShareHolder_Sheet1 at
                    ' ShareHolderRow. Its address fields are matched by name, as for key persons.
                    Case "ShareHolderInfo"
                        If RootNodeChildnode.HasChildNodes Then
                            If ShareHolderRow >= sprShareHolder_Sheet1.RowCount - 1 Then
                                sprShareHolder_Sheet1.RowCount += 1
                            End If
                            Dim ShareHolderInfoDetail As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                ShareHolderInfoDetail = RootNodeChildnode.ChildNodes(a)
                                If ShareHolderInfoDetail IsNot Nothing Then
                                    Select Case ShareHolderInfoDetail.Name.Replace(strVar, "")
                                        Case "ShareHolderInfoName"
                                            sprShareHolder_Sheet1.Cells(ShareHolderRow, 0).Text = ShareHolderInfoDetail.InnerText
                                            Exit Select
                                        Case "ShareHolderPAN"
                                            sprShareHolder_Sheet1.Cells(ShareHolderRow, 1).Text = ShareHolderInfoDetail.InnerText
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            ' The cast is as for key persons. The country lines
                                            ' below read through ShareHolderInfoDetail but see the
                                            ' same children.
                                            Dim ShareDetail As XmlElement = CType(ShareHolderInfoDetail, XmlElement)
                                            For M As Integer = 0 To ShareDetail.ChildNodes.Count - 1
                                                Select Case ShareDetail.ChildNodes(M).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 2).Text = ShareDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "CityOrTownOrDistrict"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 3).Text = ShareDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "StateCode"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 4).Text = TPITRMod1.DecodeState(ShareDetail.ChildNodes(M).InnerText)
                                                        Exit Select
                                                    Case "CountryCode"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 7).Text = GetCountryName(ShareHolderInfoDetail.ChildNodes(M).InnerText) + "-" + ShareHolderInfoDetail.ChildNodes(M).InnerText
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 8).Text = ShareHolderInfoDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "PinCode"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 5).Text = ShareDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "ZipCode"
                                                        sprShareHolder_Sheet1.Cells(ShareHolderRow, 9).Text = ShareDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                End Select
                                            Next
                                            Exit Select
                                        Case "PercentageOfShare"
                                            ' Val reads the leading number of the text, so "12.50"
                                            ' becomes 12.5 and non-numeric text becomes 0. That
                                            ' number is then stored as the cell text.
                                            sprShareHolder_Sheet1.Cells(ShareHolderRow, 6).Text = Val(ShareHolderInfoDetail.InnerText)
                                            Exit Select
                                        ' DirectorIdNo writes column 7, the same cell as the
                                        ' country name above. Whichever of the two comes later
                                        ' among the element's children stays in the cell.
                                        Case "DirectorIdNo"
                                            sprShareHolder_Sheet1.Cells(ShareHolderRow, 7).Text = ShareHolderInfoDetail.InnerText
                                            Exit Select
                                    End Select
                                End If
                            Next

                            ShareHolderRow += 1
                        End If
                        Exit Select
                    ' Each OwnershipInfo element fills one row of sprOwnership_Sheet1 at
                    ' OwnershipRow, using the shareholder layout. The name and PAN come first, the
                    ' address goes to columns 2 to 5 and 7 to 9, and the share percentage to
                    ' column 6.
                    Case "OwnershipInfo"
                        If RootNodeChildnode.HasChildNodes Then
                            If OwnershipRow >= sprOwnership_Sheet1.RowCount - 1 Then
                                sprOwnership_Sheet1.RowCount += 1
                            End If


                            Dim OwnershipInfoDetail As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                OwnershipInfoDetail = RootNodeChildnode.ChildNodes(a)
                                If OwnershipInfoDetail IsNot Nothing Then

                                    Select Case OwnershipInfoDetail.Name.Replace(strVar, "")
                                        Case "OwnerName"
                                            sprOwnership_Sheet1.Cells(OwnershipRow, 0).Text = OwnershipInfoDetail.InnerText
                                            Exit Select
                                        Case "OwnerPAN"
                                            sprOwnership_Sheet1.Cells(OwnershipRow, 1).Text = OwnershipInfoDetail.InnerText
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            Dim OwneDetail As XmlElement = CType(OwnershipInfoDetail, XmlElement)
                                            For M As Integer = 0 To OwneDetail.ChildNodes.Count - 1
                                                Select Case OwneDetail.ChildNodes(M).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 2).Text = OwneDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "CityOrTownOrDistrict"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 3).Text = OwneDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "StateCode"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 4).Text = TPITRMod1.DecodeState(OwneDetail.ChildNodes(M).InnerText)
                                                        Exit Select
                                                    Case "CountryCode"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 7).Text = GetCountryName(OwnershipInfoDetail.ChildNodes(M).InnerText) + "-" + OwnershipInfoDetail.ChildNodes(M).InnerText
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 8).Text = OwnershipInfoDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "PinCode"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 5).Text = OwneDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "ZipCode"
                                                        sprOwnership_Sheet1.Cells(OwnershipRow, 9).Text = OwneDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                End Select
                                            Next
                                            Exit Select
                                        Case "PercentageOfShare"
                                            ' As for shareholders, Val turns the percentage into a
                                            ' number, giving 0 when the text does not begin with
                                            ' one.
                                            sprOwnership_Sheet1.Cells(OwnershipRow, 6).Text = Val(OwnershipInfoDetail.InnerText)
                                            Exit Select
                                    End Select
                                End If
                            Next

                            OwnershipRow += 1
                        End If
                        Exit Select
                    ' Immediate foreign parent details go to a single row chosen from the sheet's
                    ' NonEmptyRowCount. Each element therefore lands after the rows already
                    ' filled, with no counter involved. The row index is an Int16, so the count
                    ' must stay within that range.
                    Case "FrnCompImmediatePrntCompDtls"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim ImmediateDetailRow As Int16 = 0
                            ImmediateDetailRow = sprFrnCompImmediatePrntCompDtls_Sheet1.NonEmptyRowCount
                            If ImmediateDetailRow < 0 Then
                                ImmediateDetailRow = 0
                            End If
                            ' The sheet grows by one when the chosen row is its last row, keeping
                            ' a spare row after it.
                            If ImmediateDetailRow >= sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount - 1 Then
                                sprFrnCompImmediatePrntCompDtls_Sheet1.RowCount += 1
                            End If

                            Dim ImDetail As XmlNode
                            ' All fields of one element go to the same row, and there is no
                            ' per-element increment. A further element recomputes its row from
                            ' NonEmptyRowCount when it starts.
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                ImDetail = RootNodeChildnode.ChildNodes(a)
                                If ImDetail IsNot Nothing Then
                                    Select Case ImDetail.Name.Replace(strVar, "")
                                        Case "Name"
                                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 0).Text = ImDetail.InnerText
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            Dim AddrDetail As XmlElement = CType(ImDetail, XmlElement)
                                            For M As Integer = 0 To AddrDetail.ChildNodes.Count - 1
                                                Select Case AddrDetail.ChildNodes(M).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 1).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "CityOrTownOrDistrict"
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 2).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "StateCode"
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 3).Text = TPITRMod1.DecodeState(AddrDetail.ChildNodes(M).InnerText)
                                                        Exit Select
                                                    Case "CountryCode"
                                                        ' Only the joined country name and code is kept
                                                        ' here, in column 4. The bare code is not written to
                                                        ' a separate cell for this sheet.
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 4).Text = GetCountryName(ImDetail.ChildNodes(M).InnerText) + "-" + ImDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "PinCode"
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 5).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "ZipCode"
                                                        sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 6).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                End Select
                                            Next
                                            Exit Select
                                        Case "CountryOfResidence"
                                            ' Country of residence is a separate element from the
                                            ' address country. It is written to column 7 in the
                                            ' same name-hyphen-code form.
                                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 7).Text = GetCountryName(ImDetail.InnerText) + "-" + ImDetail.InnerText
                                            Exit Select
                                        Case "PAN"
                                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 8).Text = ImDetail.InnerText
                                            Exit Select
                                        Case "TaxpayerRegNumber"
                                            sprFrnCompImmediatePrntCompDtls_Sheet1.Cells(ImmediateDetailRow, 9).Text = ImDetail.InnerText
                                            Exit Select
                                    End Select
                                End If
                            Next
                        End If
                        Exit Select
                    ' This branch follows the immediate parent section for the ultimate parent. It
                    ' uses the same columns and the same row rule on
                    ' sprFrnCompUltimatePrntCompDtls_Sheet1.
                    Case "FrnCompUltimatePrntCompDtls"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim UltimateDetailRow As Int16 = 0
                            ' The Int16 row variable is filled from NonEmptyRowCount and clamped
                            ' to 0 when negative, as above.
                            UltimateDetailRow = sprFrnCompUltimatePrntCompDtls_Sheet1.NonEmptyRowCount
                            If UltimateDetailRow < 0 Then
                                UltimateDetailRow = 0
                            End If
                            If UltimateDetailRow >= sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount - 1 Then
                                sprFrnCompUltimatePrntCompDtls_Sheet1.RowCount += 1
                            End If

                            Dim ImDetail As XmlNode
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                ImDetail = RootNodeChildnode.ChildNodes(a)
                                If ImDetail IsNot Nothing Then
                                    Select Case ImDetail.Name.Replace(strVar, "")
                                        Case "Name"
                                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 0).Text = ImDetail.InnerText
                                            Exit Select
                                        Case "AddressDetailWithZipCode"
                                            Dim AddrDetail As XmlElement = CType(ImDetail, XmlElement)
                                            For M As Integer = 0 To AddrDetail.ChildNodes.Count - 1
                                                Select Case AddrDetail.ChildNodes(M).Name.Replace(strVar, "")
                                                    Case "AddrDetail"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 1).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "CityOrTownOrDistrict"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 2).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "StateCode"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 3).Text = TPITRMod1.DecodeState(AddrDetail.ChildNodes(M).InnerText)
                                                        Exit Select
                                                    Case "CountryCode"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 4).Text = GetCountryName(ImDetail.ChildNodes(M).InnerText) + "-" + ImDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "PinCode"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 5).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                    Case "ZipCode"
                                                        sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 6).Text = AddrDetail.ChildNodes(M).InnerText
                                                        Exit Select
                                                End Select
                                            Next
                                            Exit Select
                                        Case "CountryOfResidence"
                                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 7).Text = GetCountryName(ImDetail.InnerText) + "-" + ImDetail.InnerText
                                            Exit Select
                                        Case "PAN"
                                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 8).Text = ImDetail.InnerText
                                            Exit Select
                                        Case "TaxpayerRegNumber"
                                            sprFrnCompUltimatePrntCompDtls_Sheet1.Cells(UltimateDetailRow, 9).Text = ImDetail.InnerText
                                            Exit Select
                                    End Select
                                End If
                            Next
                        End If
                        Exit Select
                    ' The company-nature flags map to fixed rows 0 to 7 of
                    ' sprNatureOFCompany_Sheet1, with Yes or No in column 1. This sheet is never
                    ' grown here, so those rows must already exist.
                    Case "NatureOfComp"
                        If RootNodeChildnode.HasChildNodes Then
                            Dim NatOfCompNode As XmlNode
                            ' NRow is set once before the loop and is not reset for each child. A
                            ' child with an unlisted name therefore reuses the row of the last
                            ' listed flag. Before any listed flag NRow stays -1, and nothing is
                            ' written.
                            Dim NRow As Integer = -1
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                NatOfCompNode = RootNodeChildnode.ChildNodes(a)
                                If NatOfCompNode IsNot Nothing Then
                                    Select Case NatOfCompNode.Name.Replace(strVar, "")
                                        Case "PubSectCompUs2_36AFlg"
                                            NRow = 0
                                        Case "RBICompFlg"
                                            NRow = 1
                                        Case "CompLes40PercSharGovRBIFlg"
                                            NRow = 2
                                        Case "BankCompUs5Flg"
                                            NRow = 3
                                        Case "SchedBankOfRBIActFlg"
                                            NRow = 4
                                        Case "CompWithIRDARegisterFlg"
                                            NRow = 5
                                        Case "NonBankFIICompFlg"
                                            NRow = 6
                                        Case "CompanyUnlistedFlag"
                                            NRow = 7
                                    End Select
                                    If NRow <> -1 Then
                                        ' Only the exact text "Y" gives Yes, and anything else
                                        ' writes No into the mapped row.
                                        If NatOfCompNode.InnerText = "Y" Then
                                            sprNatureOFCompany_Sheet1.Cells(NRow, 1).Text = "Yes"
                                        Else
                                            sprNatureOFCompany_Sheet1.Cells(NRow, 1).Text = "No"
                                        End If
                                    End If

                                End If
                            Next
                        End If
                        Exit Select
                    ' NatOfBus rows are indexed by the child's position, so the Nth child fills
                    ' row N-1 directly. A child that is not NatureOfBusiness leaves its row
                    ' untouched, which can leave a gap in the grid.
                    Case "NatOfBus"
                        If RootNodeChildnode.HasChildNodes Then
                            ' The sheet is resized to the child count only when there are more
                            ' than five children. With 7 children RowCount becomes 7, and with 3
                            ' it stays as it was, so at least five rows must already exist.
                            If RootNodeChildnode.ChildNodes.Count > 5 Then
                                sprBusinessActivity_Sheet1.RowCount = RootNodeChildnode.ChildNodes.Count
                            End If
                            For a As Integer = 0 To RootNodeChildnode.ChildNodes.Count - 1
                                If RootNodeChildnode.ChildNodes(a) IsNot Nothing Then
                                    Select Case RootNodeChildnode.ChildNodes(a).Name.Replace(strVar, "")
                                        Case "NatureOfBusiness"
                                            ' Child 0 goes to column 0 and child 1 to column 1, by
                                            ' position and without a presence check. If either
                                            ' child is missing, its line fails and is skipped.
                                            sprBusinessActivity_Sheet1.Cells(a, 0).Text = RootNodeChildnode.ChildNodes(a).ChildNodes(0).InnerText
                                            sprBusinessActivity_Sheet1.Cells(a, 1).Text = RootNodeChildnode.ChildNodes(a).ChildNodes(1).InnerText
                                            ' XmlNodeList returns Nothing for an index past its
                                            ' end, so the third and fourth values are written only
                                            ' when they are present.
                                            If RootNodeChildnode.ChildNodes(a).ChildNodes(2) IsNot Nothing Then
                                                sprBusinessActivity_Sheet1.Cells(a, 2).Text = RootNodeChildnode.ChildNodes(a).ChildNodes(2).InnerText
                                            End If
                                            If RootNodeChildnode.ChildNodes(a).ChildNodes(3) IsNot Nothing Then
                                                sprBusinessActivity_Sheet1.Cells(a, 3).Text = RootNodeChildnode.ChildNodes(a).ChildNodes(3).InnerText
                                            End If

                                    End Select
                                End If
                            Next
                        End If

                        Exit Select
                End Select
                End If
            Next
        End If
    End Sub
End Class
