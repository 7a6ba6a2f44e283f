' Loads one section of an XML return into this form's controls and grid sheets. The method finds
' the section by an XPath built from a name prefix and a root name, then walks its direct children
' in document order, dispatching on each element name after the prefix is stripped. Single-value
' elements set combo boxes, masked boxes or text boxes. Repeating elements each fill the next row
' of their own sheet, using row counters that live for one call. Lookups through DecodeState and
' GetCountryName supply some display text.
Imports System.Xml
Imports System.Data.OleDb

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes the namespace prefix in strVar (for example "ns:") and the section name, and searches
    ''' for "//ns:" &amp; RootNodeName anywhere in XmlDoc. Child names are matched after every
    ''' occurrence of strVar is removed, so "ns:AuditInfo" is dispatched as "AuditInfo". Only the
    ''' first matching section is read. Neither XmlDoc nor nsmgr is reassigned here.
    ''' </summary>
    Private Sub ImportPartA_GEN2For6(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error resumes at the next statement. A bad date, a non-numeric code or a
        ' missing positional child node therefore skips only the failing assignment, and the rest
        ' of the section still loads. That field keeps whatever value it had before.
        On Error Resume Next
        Dim rootNode, node As XmlNode
        ' SelectSingleNode returns the first match in document order, or Nothing when the section
        ' is absent.
        rootNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)


        ' If the section is missing, the form is left unchanged.
        If rootNode Is Nothing Then Exit Sub


        ' Holds the display text for a business-organisation type before it is written to the
        ' sheet.
        Dim KeyPers As String

        ' Row counter for sprAuditSec_Sheet1. It advances once per AuditDetails element that has
        ' children.
        Dim a As Integer = 0
        ' Row counter for sprAuditReport_Sheet1, one row per non-empty AuditReportDetails element.
        Dim b As Integer = 0
        ' Row counter for sprBusiness_Sheet1, one row per non-empty BusOrganisation element.
        Dim c As Integer = 0
        ' Row counter for sprKeyPersons_Sheet1, one row per non-empty KeyPersons element.
        Dim d As Integer = 0
        ' Row counter for sprShareHolder_Sheet1, one row per non-empty ShareHolderInfo element.
        ' All five counters start at row 0 on every call, so earlier rows are overwritten rather
        ' than appended after.
        Dim e As Integer = 0


        If (rootNode.HasChildNodes) Then
            For i As Integer = 0 To rootNode.ChildNodes.Count - 1
                node = rootNode.ChildNodes(i)
                If Not node Is Nothing Then
                    ' Elements whose stripped names match no case are ignored. That includes text
                    ' and comment nodes, whose names begin with "#".
                    Select Case node.Name.Replace(strVar, "")
                        Case "LiableSec44AAflg"
                            ' Only the exact text "Y" gives Yes. Any other value, including
                            ' lower-case "y" or empty text, gives No.
                            If node.InnerText = "Y" Then
                                Me.cboSec44AAYesNo.Text = "Yes"
                            Else
                                Me.cboSec44AAYesNo.Text = "No"
                            End If
                        Case "LiableSec44ABflg"
                            If node.InnerText = "Y" Then
                                Me.cboSec44ABabYesNo.Text = "Yes"
                            Else
                                Me.cboSec44ABabYesNo.Text = "No"
                            End If
                        Case "AuditedByAccountantFlg"
                            If node.InnerText = "Y" Then
                                Me.cboAccountant.Text = "Yes"
                            Else
                                Me.cboAccountant.Text = "No"
                            End If
                        ' AuditInfo holds scalar audit fields. Each child sets one control, and
                        ' unknown children are ignored.
                        Case "AuditInfo"
                            If node.HasChildNodes Then
                                Dim j As Integer
                                Dim childNode As XmlNode
                                For j = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "AuditReportFurnishDate"
                                                ' IsDate checks the text under the current culture
                                                ' first, so unparsable text leaves the masked box
                                                ' unchanged. Parsed dates are rewritten as
                                                ' day/month/four-digit year to match the mask.
                                                If IsDate(childNode.InnerText) Then
                                                    Me.mskFurnishingDate.Text = CDate(childNode.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                            Case "AuditorName"
                                                Me.txtAuditorName.Text = childNode.InnerText
                                            Case "AuditorMemNo"
                                                Me.txtAuditorMembershipNo.Text = childNode.InnerText
                                            Case "AudFrmRegNo"
                                                Me.txtAuditFirmRegNo.Text = childNode.InnerText
                                            Case "AudFrmName"
                                                Me.txtAuditorNameProprietorshipFirm.Text = childNode.InnerText
                                            Case "AudFrmPAN"
                                                Me.mskAuditorPAN.Text = childNode.InnerText
                                            Case "AuditDate"
                                                If IsDate(childNode.InnerText) Then
                                                    Me.mskDateofAuditReport1.Text = CDate(childNode.InnerText).ToString("dd/MM/yyyy")
                                                End If


                                        End Select
                                    End If
                                Next
                            End If
                        ' The check box ticks only for exactly "Y".
                        Case "LiableSec92Eflg"
                            If node.InnerText = "Y" Then
                                Me.chk92E.Checked = True
                            Else
                                Me.chk92E.Checked = False
                            End If
                        Case "AuditDetails92E"
                            ' Unlike the other date fields, there is no IsDate check here.
                            ' Unparsable text raises an error that On Error Resume Next skips, so
                            ' msk92E keeps its previous text.
                            Me.msk92E.Text = Format(CDate(node.InnerText), "dd/MM/yyyy")
                        Case "AuditDetails"
                            Dim childNode As XmlNode
                            ' Each AuditDetails element with children switches cbo92E to Yes and
                            ' fills row a. An empty AuditDetails element sets it to No and takes
                            ' no row.
                            If (node.HasChildNodes) Then
                                Me.cbo92E.Text = "Yes"
                                ' Keeps a spare row after the one being written. For example, with
                                ' RowCount 3 and a = 2, the test 2 >= 2 grows the sheet to 4 rows.
                                ' With RowCount 0 and a = 0, the test 0 >= -1 grows it to 1, so
                                ' Cells(a, ...) is always inside the sheet.
                                If a >= sprAuditSec_Sheet1.RowCount - 1 Then sprAuditSec_Sheet1.RowCount = sprAuditSec_Sheet1.RowCount + 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            ' Column 0 takes the section text and column 1 takes
                                            ' the audit date. A repeated child overwrites the same
                                            ' cell.
                                            Case "AuditedSection"
                                                Me.sprAuditSec_Sheet1.Cells(a, 0).Text = childNode.InnerText
                                            Case "DateOfAudit"
                                                If IsDate(childNode.InnerText) Then
                                                    Me.sprAuditSec_Sheet1.Cells(a, 1).Text = CDate(childNode.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                        End Select
                                    End If
                                Next
                                ' Advances only after all children are read, so every child of one
                                ' AuditDetails element lands in the same row.
                                a = a + 1
                            Else
                                Me.cbo92E.Text = "No"
                            End If
                        Case "AuditReportDetails"
                            Dim childNode As XmlNode
                            If node.HasChildNodes Then
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    ' Although this growth check sits inside the child loop, it
                                    ' grows the sheet at most once per element. After one growth,
                                    ' RowCount is b + 2 and the test b >= b + 1 is false.
                                    If b >= sprAuditReport_Sheet1.RowCount - 1 Then sprAuditReport_Sheet1.RowCount = sprAuditReport_Sheet1.RowCount + 1
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "AuditReportAct"
                                                Me.sprAuditReport_Sheet1.Cells(b, 0).Text = childNode.InnerText
                                            Case "AuditReportSection"
                                                Me.sprAuditReport_Sheet1.Cells(b, 1).Text = childNode.InnerText
                                            Case "AuditReportDate"
                                                If IsDate(childNode.InnerText) Then
                                                    Me.sprAuditReport_Sheet1.Cells(b, 2).Text = CDate(childNode.InnerText).ToString("dd/MM/yyyy")
                                                End If
                                        End Select
                                    End If
                                Next
                                ' The report row advances once per AuditReportDetails element, and
                                ' only when that element has children.
                                b = b + 1
                            End If
                        ' The holding and subsidiary entries share one sheet and one local
                        ' counter, xxx. Rows are therefore filled in document order, whichever
                        ' kind comes first. Column 0 labels each row Holding or Subsidiary.
                        Case "HoldingStatus"
                            Dim childNode As XmlNode
                            If node.HasChildNodes Then
                                ' Starts at row 0 for each HoldingStatus element, so a second
                                ' HoldingStatus element would write over the first one's rows.
                                Dim xxx As Integer = 0
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "NatOfCompFlg"
                                                ' The numeric flag is one-based, while the combo
                                                ' index is zero-based: "1" selects item 0.
                                                ' Non-numeric text makes CInt fail, and the
                                                ' selection is left as it was.
                                                Me.cboHoldingStatus.SelectedIndex = CInt(childNode.InnerText) - 1
                                            Case "HoldingCompDetail"

                                                ' Grows the sheet before checking for children,
                                                ' using the same spare-row rule as the other sheets.
                                                ' An empty detail element can still add a row, but
                                                ' it does not advance xxx.
                                                If xxx >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                                                    sprHoldingStatus_Sheet1.RowCount = sprHoldingStatus_Sheet1.RowCount + 1
                                                End If
                                                If (childNode.HasChildNodes) Then
                                                    Dim x2 As Integer
                                                    ' Each child of the detail element is one company
                                                    ' entry. Every entry in one detail element writes
                                                    ' into the same row xxx, so a later entry's fields
                                                    ' replace an earlier one's.
                                                    For x1 As Integer = 0 To childNode.ChildNodes.Count - 1
                                                        If childNode.ChildNodes(x1) IsNot Nothing Then
                                                            If childNode.ChildNodes(x1).HasChildNodes Then
                                                                For x2 = 0 To childNode.ChildNodes(x1).ChildNodes.Count - 1
                                                                    ' The company fields are matched by name, but the
                                                                    ' address parts below are read by position within
                                                                    ' the address element.
                                                                    Select Case childNode.ChildNodes(x1).ChildNodes(x2).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            If Not childNode.ChildNodes(x1).ChildNodes(x2).InnerText = "" Then
                                                                                Me.sprHoldingStatus_Sheet1.Cells(xxx, 0).Text = "Holding"
                                                                                Me.sprHoldingStatus_Sheet1.Cells(xxx, 2).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                            Else
                                                                                ' An empty company name only leaves this Case. The
                                                                                ' type label and name columns stay as they were,
                                                                                ' while the PAN, address and share percent of the
                                                                                ' same entry are still written.
                                                                                Exit Select
                                                                            End If
                                                                        Case "CompPAN"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 1).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                        Case "AddressDetail"
                                                                            ' The address parts are read by position: children 0
                                                                            ' and 1 go to columns 3 and 4, child 2 goes through
                                                                            ' DecodeState into column 5, and child 3 goes to
                                                                            ' column 6. A missing child gives Nothing, its
                                                                            ' InnerText access errors, and that cell is skipped.
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 3).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(0).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 4).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(1).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 5).Text = DecodeState(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(2).InnerText)
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 6).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                        ' In this variant, child 3 feeds columns 8 and 9 and
                                                                        ' child 4 feeds column 6, not child 3 as in
                                                                        ' AddressDetail. Child 5 goes to column 10.
                                                                        Case "AddressDetailWithZipCode"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 3).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(0).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 4).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(1).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 5).Text = DecodeState(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(2).InnerText)
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 6).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(4).InnerText
                                                                            ' Column 8 joins the GetCountryName result, a hyphen
                                                                            ' and the raw code. Column 9 keeps the raw code
                                                                            ' alone.
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 8).Text = GetCountryName(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText) + "-" + childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 9).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 10).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(5).InnerText
                                                                        Case "CompSharePercent"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 7).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                    End Select
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                    ' Moves to the next shared row only once the whole
                                                    ' detail element has been read.
                                                    xxx += 1
                                                End If


                                            ' Mirrors the holding branch but labels the row
                                            ' Subsidiary, and it advances the same xxx counter.
                                            Case "SubsidiaryCompDetail"
                                                If xxx >= sprHoldingStatus_Sheet1.RowCount - 1 Then
                                                    sprHoldingStatus_Sheet1.RowCount = sprHoldingStatus_Sheet1.RowCount + 1
                                                End If
                                                If (childNode.HasChildNodes) Then
                                                    Dim x2 As Integer
                                                    For x1 As Integer = 0 To childNode.ChildNodes.Count - 1
                                                        If childNode.ChildNodes(x1) IsNot Nothing Then
                                                            If childNode.ChildNodes(x1).HasChildNodes Then
                                                                For x2 = 0 To childNode.ChildNodes(x1).ChildNodes.Count - 1
                                                                    Select Case childNode.ChildNodes(x1).ChildNodes(x2).Name.Replace(strVar, "")
                                                                        Case "CompName"
                                                                            If Not childNode.ChildNodes(x1).ChildNodes(x2).InnerText = "" Then
                                                                                Me.sprHoldingStatus_Sheet1.Cells(xxx, 0).Text = "Subsidiary"
                                                                                Me.sprHoldingStatus_Sheet1.Cells(xxx, 2).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                            Else
                                                                                ' Here an empty company name leaves the field loop
                                                                                ' for that entry. Fields after CompName in document
                                                                                ' order are not written, while fields before it
                                                                                ' already were. The next entry is still read.
                                                                                Exit For
                                                                            End If
                                                                        Case "CompPAN"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 1).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                        Case "AddressDetail"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 3).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(0).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 4).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(1).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 5).Text = DecodeState(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(2).InnerText)
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 6).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                        Case "AddressDetailWithZipCode"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 3).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(0).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 4).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(1).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 5).Text = DecodeState(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(2).InnerText)
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 6).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(4).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 8).Text = GetCountryName(childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText) + "-" + childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 9).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(3).InnerText
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 10).Text = childNode.ChildNodes(x1).ChildNodes(x2).ChildNodes(5).InnerText
                                                                        Case "CompSharePercent"
                                                                            Me.sprHoldingStatus_Sheet1.Cells(xxx, 7).Text = childNode.ChildNodes(x1).ChildNodes(x2).InnerText
                                                                    End Select
                                                                Next
                                                            End If
                                                        End If
                                                    Next
                                                    ' As with holding entries, one row is used per
                                                    ' subsidiary detail element.
                                                    xxx += 1
                                                End If

                                        End Select
                                    End If
                                Next
                            Else
                                Me.cbo92E.Text = "No"
                            End If
                        ' Each non-empty BusOrganisation element fills one row of
                        ' sprBusiness_Sheet1 at index c.
                        Case "BusOrganisation"

                            If node.HasChildNodes Then
                                If c >= sprBusiness_Sheet1.RowCount - 1 Then sprBusiness_Sheet1.RowCount = sprBusiness_Sheet1.RowCount + 1

                                Dim childNode As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            ' Maps the upper-case type codes to mixed-case labels.
                                            ' It is reset first so a value from an earlier element
                                            ' cannot carry over.
                                            Case "BusOrgType"
                                                KeyPers = String.Empty
                                                If childNode.InnerText = "AMALGAMATING" Then
                                                    KeyPers = "Amalgamating"
                                                ElseIf childNode.InnerText = "AMALGAMATED" Then
                                                    KeyPers = "Amalgamated"
                                                ElseIf childNode.InnerText = "DEMERGED" Then
                                                    KeyPers = "Demerged"
                                                ElseIf childNode.InnerText = "RESULTING" Then
                                                    KeyPers = "Resulting"
                                                Else
                                                    ' An unrecognised type abandons the rest of this
                                                    ' element's children, but c still advances below.
                                                    ' For example, a type of "MERGED" appearing first
                                                    ' leaves row c with no fields filled.
                                                    Exit For
                                                End If
                                                ' Column 0 holds the type label, column 1 the PAN
                                                ' and column 2 the company name.
                                                Me.sprBusiness_Sheet1.Cells(c, 0).Text = KeyPers
                                            Case "CompName"
                                                Me.sprBusiness_Sheet1.Cells(c, 2).Text = childNode.InnerText
                                            Case "BusOrgPAN"
                                                Me.sprBusiness_Sheet1.Cells(c, 1).Text = childNode.InnerText

                                            ' The address columns follow the same positional
                                            ' layout as the holding sheet, shifted by one: columns
                                            ' 3 to 6 here.
                                            Case "AddressDetail"
                                                Me.sprBusiness_Sheet1.Cells(c, 3).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 4).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 5).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                Me.sprBusiness_Sheet1.Cells(c, 6).Text = childNode.ChildNodes(3).InnerText
                                            ' In the zip-code variant, child 3 gives the country
                                            ' display in column 7 and the raw code in column 8.
                                            ' Child 4 goes to column 6 and child 5 to column 9.
                                            Case "AddressDetailWithZipCode"
                                                Me.sprBusiness_Sheet1.Cells(c, 3).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 4).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 5).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                Me.sprBusiness_Sheet1.Cells(c, 7).Text = GetCountryName(childNode.ChildNodes(3).InnerText) + "-" + childNode.ChildNodes(3).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 8).Text = childNode.ChildNodes(3).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 6).Text = childNode.ChildNodes(4).InnerText
                                                Me.sprBusiness_Sheet1.Cells(c, 9).Text = childNode.ChildNodes(5).InnerText
                                        End Select
                                    End If
                                Next
                                ' Each BusOrganisation element with children consumes one row,
                                ' even if the loop ended early.
                                c += 1
                            End If

                        ' Each non-empty KeyPersons element fills row d of sprKeyPersons_Sheet1.
                        Case "KeyPersons"
                            If node.HasChildNodes Then
                                If d >= sprKeyPersons_Sheet1.RowCount - 1 Then sprKeyPersons_Sheet1.RowCount = sprKeyPersons_Sheet1.RowCount + 1

                                Dim childNode As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "PersonName"
                                                Me.sprKeyPersons_Sheet1.Cells(d, 0).Text = childNode.InnerText
                                            Case "Designation"
                                                ' Only the listed designation codes are translated.
                                                ' Any other code leaves column 1 unchanged.
                                                If childNode.InnerText = "MD" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Managing Director"
                                                ElseIf childNode.InnerText = "DIR" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Director"
                                                ElseIf childNode.InnerText = "SEC" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Secretary"
                                                ElseIf childNode.InnerText = "CEO" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Chief Executive Officer"
                                                ElseIf childNode.InnerText = "CFO" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Chief Financial officer"
                                                ElseIf childNode.InnerText = "MGR" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Manager"
                                                ElseIf childNode.InnerText = "OPO" Then
                                                    Me.sprKeyPersons_Sheet1.Cells(d, 1).Text = "Any other Principal Officer"
                                                End If

                                            Case "AddressDetail"
                                                Me.sprKeyPersons_Sheet1.Cells(d, 3).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 4).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 5).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                Me.sprKeyPersons_Sheet1.Cells(d, 6).Text = childNode.ChildNodes(3).InnerText
                                            Case "AddressDetailWithZipCode"
                                                Me.sprKeyPersons_Sheet1.Cells(d, 3).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 4).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 5).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                ' The zip-code address puts the country display in
                                                ' column 8 and the raw code in column 9, with child
                                                ' 4 in column 6 and child 5 in column 10.
                                                Me.sprKeyPersons_Sheet1.Cells(d, 8).Text = GetCountryName(childNode.ChildNodes(3).InnerText) + "-" + childNode.ChildNodes(3).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 9).Text = childNode.ChildNodes(3).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 6).Text = childNode.ChildNodes(4).InnerText
                                                Me.sprKeyPersons_Sheet1.Cells(d, 10).Text = childNode.ChildNodes(5).InnerText


                                            Case "KeyPerPAN"
                                                Me.sprKeyPersons_Sheet1.Cells(d, 2).Text = childNode.InnerText
                                            ' Column 7 receives the director identification
                                            ' number.
                                            Case "DirectorIdNo"
                                                Me.sprKeyPersons_Sheet1.Cells(d, 7).Text = childNode.InnerText
                                        End Select
                                    End If
                                Next
                                d += 1
                            End If

                        ' Each non-empty ShareHolderInfo element fills row e of
                        ' sprShareHolder_Sheet1.
                        Case "ShareHolderInfo"
                            If node.HasChildNodes Then
                                If e >= sprShareHolder_Sheet1.RowCount - 1 Then sprShareHolder_Sheet1.RowCount = sprShareHolder_Sheet1.RowCount + 1

                                Dim childNode As XmlNode
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "ShareHolderInfoName"
                                                Me.sprShareHolder_Sheet1.Cells(e, 0).Text = childNode.InnerText
                                            Case "ShareHolderPAN"
                                                Me.sprShareHolder_Sheet1.Cells(e, 1).Text = childNode.InnerText
                                            ' Here the zip-code address writes the country display
                                            ' into column 7. DirectorIdNo also targets column 7,
                                            ' so whichever element comes later in the entry sets
                                            ' that cell.
                                            Case "AddressDetailWithZipCode"
                                                Me.sprShareHolder_Sheet1.Cells(e, 2).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 3).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 4).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                Me.sprShareHolder_Sheet1.Cells(e, 7).Text = GetCountryName(childNode.ChildNodes(3).InnerText) + "-" + childNode.ChildNodes(3).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 8).Text = childNode.ChildNodes(3).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 5).Text = childNode.ChildNodes(4).InnerText
                                            ' The plain address puts child 3 in column 5. The
                                            ' zip-code form uses child 4 for column 5.
                                            Case "AddressDetail"
                                                Me.sprShareHolder_Sheet1.Cells(e, 2).Text = childNode.ChildNodes(0).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 3).Text = childNode.ChildNodes(1).InnerText
                                                Me.sprShareHolder_Sheet1.Cells(e, 4).Text = DecodeState(childNode.ChildNodes(2).InnerText)
                                                Me.sprShareHolder_Sheet1.Cells(e, 5).Text = childNode.ChildNodes(3).InnerText

                                            ' Val reads the leading numeric part and ignores the
                                            ' rest, so "12.50" shows as "12.5", "40%" as "40", and
                                            ' non-numeric text as "0".
                                            Case "PercentageOfShare"
                                                Me.sprShareHolder_Sheet1.Cells(e, 6).Text = CStr(Val(childNode.InnerText))
                                            Case "DirectorIdNo"
                                                Me.sprShareHolder_Sheet1.Cells(e, 7).Text = childNode.InnerText
                                        End Select
                                    End If
                                Next
                                e += 1
                            End If
                        ' The NatureOfComp flags fill column 1 of a fixed-row sheet, with each
                        ' flag name tied to one row from 0 to 6.
                        Case "NatureOfComp"
                            If node.HasChildNodes Then
                                Dim j As Integer
                                Dim childNode As XmlNode
                                ' x is set only by a recognised flag name and is not reset per
                                ' child. A child with an unmatched name therefore writes its value
                                ' to the row of the last recognised flag, and nothing is written
                                ' before the first match.
                                Dim x As Integer = -1
                                For j = 0 To node.ChildNodes.Count - 1
                                    childNode = node.ChildNodes(j)
                                    If Not childNode Is Nothing Then
                                        Select Case childNode.Name.Replace(strVar, "")
                                            Case "PubSectCompUs2_36AFlg"
                                                x = 0
                                            Case "RBICompFlg"
                                                x = 1
                                            Case "CompLes40PercSharGovRBIFlg"
                                                x = 2
                                            Case "BankCompUs5Flg"
                                                x = 3
                                            Case "SchedBankOfRBIActFlg"
                                                x = 4
                                            Case "CompWithIRDARegisterFlg"
                                                x = 5
                                            Case "NonBankFIICompFlg"
                                                x = 6
                                        End Select
                                        ' The row gets Yes only for exact "Y" and No otherwise.
                                        If x <> -1 Then
                                            If childNode.InnerText = "Y" Then
                                                sprNatureOFCompany_Sheet1.Cells(x, 1).Text = "Yes"
                                            Else
                                                sprNatureOFCompany_Sheet1.Cells(x, 1).Text = "No"
                                            End If
                                        End If
                                    End If
                                Next
                            End If
                        ' NatOfBus lists business activities. Row x of the sheet corresponds to
                        ' child index x, so children that are not NatureOfBusiness leave their row
                        ' untouched.
                        Case "NatOfBus"
                            If node.HasChildNodes Then
                                ' The sheet is resized only when there are more than five entries,
                                ' and then to exactly the entry count. With five or fewer entries,
                                ' the existing row count is kept.
                                If node.ChildNodes.Count > 5 Then
                                    sprBusinessActivity_Sheet1.RowCount = node.ChildNodes.Count
                                End If
                                For x As Integer = 0 To node.ChildNodes.Count - 1
                                    If node.ChildNodes(x) IsNot Nothing Then
                                        Select Case node.ChildNodes(x).Name.Replace(strVar, "")
                                            Case "NatureOfBusiness"
                                                ' Child 0 goes to column 0. The children of child 1
                                                ' go, by position, to columns 1 to 3.
                                                sprBusinessActivity_Sheet1.Cells(x, 0).Text = node.ChildNodes(x).ChildNodes(0).InnerText
                                                sprBusinessActivity_Sheet1.Cells(x, 1).Text = node.ChildNodes(x).ChildNodes(1).ChildNodes(0).InnerText
                                                ' Child 1 of child 1 and child 2 of child 1 are
                                                ' optional and checked for Nothing before use. The
                                                ' first child of child 1 is read unconditionally and
                                                ' errors if absent.
                                                If node.ChildNodes(x).ChildNodes(1).ChildNodes(1) IsNot Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(x, 2).Text = node.ChildNodes(x).ChildNodes(1).ChildNodes(1).InnerText
                                                End If
                                                If node.ChildNodes(x).ChildNodes(1).ChildNodes(2) IsNot Nothing Then
                                                    sprBusinessActivity_Sheet1.Cells(x, 3).Text = node.ChildNodes(x).ChildNodes(1).ChildNodes(2).InnerText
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
