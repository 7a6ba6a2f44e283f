' Fills ten grids on this form from the record elements of an XML document. One method finds a
' root element by its prefixed name and walks that element's direct children. It dispatches each
' child, by its name with the prefix removed, to one target sheet. For each record it appends one
' row and copies the record's child elements into fixed columns. Plain fields are copied as text,
' most numeric fields go through Val, and most date fields are reformatted as dd/MM/yyyy. Runtime
' errors are suppressed, so a value that fails to convert leaves its cell unchanged and the import
' carries on.
Imports System.Xml
Partial Public Class frmITR2_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is used two ways. It is put before RootNodeName for the lookup, and it is removed
    ''' from every child name before matching. Example: with strVar "p:" and RootNodeName "Root",
    ''' the query is "//p:Root", and a child named "p:CountryName" matches the case "CountryName".
    ''' nsmgr must map the prefix when it is a namespace prefix. The method does not reassign its
    ''' ByRef arguments. Its only effects are cell writes and added rows on the sheets.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With error resumption on, any failing statement is skipped and execution goes on with
        ' the next one. For example, a date that CDate cannot parse leaves that cell as it was,
        ' and the other fields of the same record are still written. Nothing tells the caller that
        ' a value was dropped.
        On Error Resume Next
        ' Holds the root element found by the query; it stays Nothing if the query fails.
        Dim xnode As XmlNode

        ' Holds one direct child of the root at a time, meaning one record element.
        Dim XmlNodelst As XmlNode
        ' Row index in the target sheet for the record being written. It is recomputed at the
        ' start of every record case, so it carries no state from one record to the next.
        Dim TmpCnt As Integer = 0
        Dim xmlWhichElement As String = ""

        ' The leading // searches the whole document and returns the first matching element in
        ' document order, so only that one root block is imported. If the namespace manager cannot
        ' resolve the prefix, the XPath error is skipped under error resumption, and xnode keeps
        ' its initial Nothing.
        xnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' Without a root element there is nothing to import, and every sheet is left untouched.
        If xnode Is Nothing Then
            Exit Sub
        End If
        ' HasChildNodes is also true when the root holds only whitespace text. In that case the
        ' loop runs but no name matches, so nothing is written.
        If xnode.HasChildNodes = True Then

            ' Only direct children of the root are examined, and each one is treated as a single
            ' record whose own children are its fields. If a field element contains nested
            ' elements, InnerText gives the joined text of all of them.
            For i = 0 To xnode.ChildNodes.Count - 1
                XmlNodelst = xnode.ChildNodes(i)
                If XmlNodelst IsNot Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. Non-element children have names such as #text or #comment, so they
                    ' match no case and are skipped. Record elements with names not listed here
                    ' are skipped too.
                    Select Case XmlNodelst.Name.Replace(strVar, "")

                        ' Each record case follows the same pattern. It skips an empty record,
                        ' picks the row to append to, makes sure the sheet has that row, then maps
                        ' each field element by name to a fixed column.
                        Case "DetailsForiegnBank"
                            ' A record element with no children adds no row and writes no cells.
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                ' The row is taken from the sheet's NonEmptyRowCount value, so the
                                ' record is placed after the rows the sheet counts as filled, not
                                ' at a position taken from the XML. Example: with three counted
                                ' rows and RowCount 3, TmpCnt is 3. The check below raises
                                ' RowCount to 4, and the record lands in row index 3.
                                TmpCnt = sprSchITR2FAA_Sheet1.NonEmptyRowCount

                                ' Guards against a negative count so the row index never falls
                                ' below zero.
                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                ' Cell indexes must fall inside RowCount, and a record fills
                                ' exactly one row, so at most one row is added. If RowCount is
                                ' already larger, for example 5 rows with TmpCnt 3, no row is
                                ' added and the existing row 3 is filled.
                                If TmpCnt >= sprSchITR2FAA_Sheet1.RowCount Then
                                    sprSchITR2FAA_Sheet1.RowCount += 1
                                End If

                                ' Field elements may come in any order because each one is matched
                                ' by name, and unknown field names are ignored. A repeated field
                                ' name writes to the same cell again, so its last occurrence wins.
                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        ' The prefix is removed from field names the same way as
                                        ' from record names, so the field cases are written
                                        ' without the prefix.
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                ' Setting Text copies the element's characters with
                                                ' no numeric or date conversion.
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 5).Text = xCnode.InnerText

                                            Case "OwnerStatus"
                                                ' Assigned through Value instead of Text, so the raw
                                                ' element string becomes the cell value as is. The
                                                ' other plain-string Value assignments in the later
                                                ' cases work the same way.
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 6).Value = xCnode.InnerText

                                            Case "AccOpenDate"
                                                ' CDate parses the text by the current culture's
                                                ' rules, and Format writes it back as two-digit day,
                                                ' two-digit month and four-digit year, separated by
                                                ' slashes. If the text cannot be parsed, the
                                                ' statement is skipped and the cell keeps what it
                                                ' held before.
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 7).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "PeakBalanceDuringYear"
                                                ' Val reads the leading numeric part of the text and
                                                ' returns 0 when there is none. So "1250.50" gives
                                                ' 1250.5, an empty element gives 0, and "12,500"
                                                ' stops at the comma and gives 12.
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            Case "ClosingBalance"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 9).Value = Val(xCnode.InnerText)

                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(TmpCnt, 10).Value = Val(xCnode.InnerText)

                                        End Select
                                    End If
                                Next
                                ' This increment is not used by the next record. The next matching
                                ' record re-reads NonEmptyRowCount at the top of its case, so
                                ' where it goes depends on that count after this record's cells
                                ' are filled.
                                TmpCnt = TmpCnt + 1
                            End If
                        ' Same append-and-map pattern as above, targeting sprSchITR2FA2_Sheet1
                        ' with its own field names in columns 0 to 11.
                        Case "DtlsForeignCustodialAcc"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprSchITR2FA2_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprSchITR2FA2_Sheet1.RowCount Then
                                    sprSchITR2FA2_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "FinancialInstName"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "FinancialInstAddress"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            Case "AccountNumber"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 5).Text = xCnode.InnerText

                                            ' Status is stored through Value as raw text, like
                                            ' OwnerStatus in the case above.
                                            Case "Status"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 6).Value = xCnode.InnerText

                                            Case "AccOpenDate"
                                                ' The opening date gets the same culture-dependent
                                                ' parse and dd/MM/yyyy rewrite, here in column 7.
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 7).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "PeakBalanceDuringPeriod"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            Case "ClosingBalance"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 9).Value = Val(xCnode.InnerText)

                                            Case "GrossAmtPaidCredited"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 10).Value = Val(xCnode.InnerText)

                                            ' Column 11 is the last column this record type fills,
                                            ' and the value is stored as raw text through Value.
                                            Case "NatureOfAmount"
                                                sprSchITR2FA2_Sheet1.Cells(TmpCnt, 11).Value = xCnode.InnerText

                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' Targets sprSchITR2FA3_Sheet1 with the usual row selection. The date
                        ' field here is InterestAcquiringDate in column 6, one column earlier than
                        ' the date in the previous two cases.
                        Case "DtlsForeignEquityDebtInterest"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprSchITR2FA3_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprSchITR2FA3_Sheet1.RowCount Then
                                    sprSchITR2FA3_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "NameOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "AddressOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            Case "NatureOfEntity"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 5).Text = xCnode.InnerText

                                            Case "InterestAcquiringDate"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 6).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            ' The initial value is copied as text without Val, so
                                            ' the cell gets the element's characters instead of a
                                            ' parsed number. The two amounts that follow are
                                            ' converted with Val.
                                            Case "InitialValOfInvstmnt"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText
                                            Case "PeakBalanceDuringPeriod"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            Case "ClosingBalance"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 9).Value = Val(xCnode.InnerText)

                                            Case "TotGrossAmtPaidCredited"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 10).Value = Val(xCnode.InnerText)

                                            ' TotGrossProceeds is assigned as the raw string
                                            ' through Value, with no numeric conversion.
                                            Case "TotGrossProceeds"
                                                sprSchITR2FA3_Sheet1.Cells(TmpCnt, 11).Value = xCnode.InnerText

                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' Fills only columns 0 to 7 of sprSchITR2FA4_Sheet1. Both amount fields in
                        ' this case are copied as text rather than through Val.
                        Case "DtlsForeignCashValueInsurance"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprSchITR2FA4_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprSchITR2FA4_Sheet1.RowCount Then
                                    sprSchITR2FA4_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "FinancialInstName"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "FinancialInstAddress"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            ' ContractDate is parsed and rewritten as dd/MM/yyyy
                                            ' in column 5. A value that cannot be parsed leaves
                                            ' the cell unchanged.
                                            Case "ContractDate"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 5).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "CashValOrSurrenderVal"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 6).Text = xCnode.InnerText

                                            Case "TotGrossAmtPaidCredited"
                                                sprSchITR2FA4_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText
                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' In sprITR2SchFAB_Sheet1 the columns do not follow the element order.
                        ' ZipCode is placed in column 13, after the fields in columns 2 to 12.
                        Case "DetailsFinancialInterest"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAB_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAB_Sheet1.RowCount Then
                                    sprITR2SchFAB_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 13).Text = xCnode.InnerText

                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            ' NatureOfInt goes in through Value as raw text, while
                                            ' NatureOfInc further down is set through Text.
                                            Case "NatureOfInt"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 5).Value = xCnode.InnerText
                                            Case "DateHeld"
                                                ' This DateHeld is parsed and reformatted. The
                                                ' DateHeld in the trust case further down is copied
                                                ' exactly as received.
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 6).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "TotalInvestment"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 7).Value = Val(xCnode.InnerText)

                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 9).Text = xCnode.InnerText

                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 10).Value = Val(xCnode.InnerText)

                                            ' IncTaxSch is stored through Value as raw text, and
                                            ' the IncTaxSchNo after it through Text.
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 11).Value = xCnode.InnerText

                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(TmpCnt, 12).Text = xCnode.InnerText
                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' sprITR2SchFAC_Sheet1 uses columns 0 to 11, with ZipCode in the last
                        ' column.
                        Case "DetailsImmovableProperty"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAC_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAC_Sheet1.RowCount Then
                                    sprITR2SchFAC_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "Ownership"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "DateOfAcq"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 4).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 5).Value = Val(xCnode.InnerText)

                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 6).Value = Val(xCnode.InnerText)

                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText

                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            ' IncTaxSch is stored as a raw string through Value,
                                            ' matching the previous case, and the following field
                                            ' through Text.
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 9).Value = xCnode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 10).Text = xCnode.InnerText
                                            ' ZipCode is the last Case clause, but clause order
                                            ' has no effect because every name is distinct. The
                                            ' value lands in column 11 wherever the element
                                            ' appears in the record.
                                            Case "ZipCode"
                                                sprITR2SchFAC_Sheet1.Cells(TmpCnt, 11).Text = xCnode.InnerText

                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' sprITR2SchFAD_Sheet1 follows the previous layout: the named fields go in
                        ' columns 0 to 10, and ZipCode goes in column 11.
                        Case "DetailsOthAssets"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAD_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAD_Sheet1.RowCount Then
                                    sprITR2SchFAD_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            ' ZipCode is listed early here but is still written to
                                            ' column 11, the end of the row.
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 11).Text = xCnode.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "Ownership"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 4).Text = Format(CDate(xCnode.InnerText), "dd/MM/yyyy")

                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 5).Value = Val(xCnode.InnerText)

                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 6).Value = Val(xCnode.InnerText)

                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText

                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 8).Value = Val(xCnode.InnerText)

                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 9).Value = xCnode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(TmpCnt, 10).Text = xCnode.InnerText
                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' sprITR2SchFAE_Sheet1 starts with institution name and address in columns
                        ' 0 and 1. Country name, country code and ZipCode go at the end of the
                        ' row, in columns 10 to 12.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAE_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAE_Sheet1.RowCount Then
                                    sprITR2SchFAE_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            ' Country fields are placed after the other fields in
                                            ' this sheet, unlike the other cases, where they take
                                            ' columns 0 and 1.
                                            Case "CountryName"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 10).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 11).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 12).Text = xCnode.InnerText

                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "PeakBalanceOrInvestment"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 4).Value = Val(xCnode.InnerText)

                                            ' The flag is assigned through Value as raw text. The
                                            ' two amounts after it are copied as text without Val.
                                            Case "IncAccuredTaxFlag"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 5).Value = xCnode.InnerText

                                            Case "IncAccuredInAcc"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 6).Text = xCnode.InnerText

                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText

                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 8).Value = xCnode.InnerText

                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(TmpCnt, 9).Text = xCnode.InnerText

                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' sprITR2SchFAF_Sheet1 is the widest target, using columns 0 to 16, with
                        ' ZipCode in column 16.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAF_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAF_Sheet1.RowCount Then
                                    sprITR2SchFAF_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 16).Text = xCnode.InnerText

                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 5).Text = xCnode.InnerText

                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 6).Text = xCnode.InnerText

                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText

                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 8).Text = xCnode.InnerText

                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 9).Text = xCnode.InnerText

                                            ' DateHeld is copied as the element's text with no
                                            ' CDate parse or rewrite. It keeps whatever format the
                                            ' XML uses, and a value that is not a date is still
                                            ' written.
                                            Case "DateHeld"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 10).Text = xCnode.InnerText

                                            ' The flag is stored through Value as raw text. The
                                            ' income amounts in columns 12 and 13 are copied as
                                            ' text without Val.
                                            Case "IncDrvTaxFlag"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 11).Value = xCnode.InnerText

                                            Case "IncDrvFromTrust"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 12).Text = xCnode.InnerText

                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 13).Text = xCnode.InnerText

                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 14).Value = xCnode.InnerText

                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(TmpCnt, 15).Text = xCnode.InnerText
                                        End Select
                                    End If
                                Next
                                TmpCnt = TmpCnt + 1
                            End If
                        ' sprITR2SchFAG_Sheet1 uses columns 0 to 10. ZipCode sits in column 10,
                        ' after the fields in columns 2 to 9.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If XmlNodelst.HasChildNodes = True Then
                                TmpCnt = 0
                                TmpCnt = sprITR2SchFAG_Sheet1.NonEmptyRowCount

                                If TmpCnt < 0 Then
                                    TmpCnt = 0
                                End If

                                If TmpCnt >= sprITR2SchFAG_Sheet1.RowCount Then
                                    sprITR2SchFAG_Sheet1.RowCount += 1
                                End If

                                For J As Integer = 0 To XmlNodelst.ChildNodes.Count - 1
                                    Dim xCnode As XmlNode = XmlNodelst.ChildNodes(J)
                                    If xCnode IsNot Nothing Then
                                        Select Case xCnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 0).Text = xCnode.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 1).Text = xCnode.InnerText

                                            Case "ZipCode"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 10).Text = xCnode.InnerText

                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 2).Text = xCnode.InnerText

                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 3).Text = xCnode.InnerText

                                            ' The derived amount is copied as text, with no Val
                                            ' conversion, like the other amounts in this case.
                                            Case "IncDerived"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 4).Text = xCnode.InnerText

                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 5).Text = xCnode.InnerText

                                            ' This flag is written through Text, unlike the same
                                            ' element in the trust case, which uses Value.
                                            Case "IncDrvTaxFlag"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 6).Text = xCnode.InnerText

                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 7).Text = xCnode.InnerText

                                            Case "IncOfferedSch"
                                                ' IncOfferedSch is stored as a raw string through
                                                ' Value, and its companion number in column 9
                                                ' through Text.
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 8).Value = xCnode.InnerText

                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(TmpCnt, 9).Text = xCnode.InnerText
                                        End Select
                                    End If
                                Next
                                ' As in every case, the incremented index is dropped when the
                                ' outer loop moves on, and the next record recomputes its row from
                                ' NonEmptyRowCount.
                                TmpCnt = TmpCnt + 1
                            End If
                    End Select
                End If
            Next
        End If

    End Sub

End Class
