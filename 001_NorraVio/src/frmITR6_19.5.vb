' Copies the children of one XML element into nine spreadsheet sheets: each recognised child
' element becomes one sheet row, and each recognised grandchild becomes one cell in that row.
' Element names are compared after the caller's prefix string has been stripped from them, so the
' order of elements in the XML does not decide which column a value lands in. Four sheets append
' after their existing non-empty rows. The other five sheets are filled from row 0 by counters
' that exist only for the call. Runtime errors are suppressed, so a malformed value leaves its
' cell unchanged and the import continues silently.
Partial Class frmITR6_19
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Reads the element found by strVar &amp; RootNodeName and spreads its children across the
    ''' schedule sheets; the sheets are the only output, and nothing is returned. strVar is used
    ''' twice: it is prepended to the XPath step, and it is stripped from every element name before
    ''' matching, so it must be the same prefix text that the document's element names carry. XmlDoc
    ''' and nsmgr are passed ByRef but are never reassigned here.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As System.Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As Xml.XmlNamespaceManager)
        ' With errors resumed, any failing statement is skipped and the loop carries on, for
        ' example a CDate on unreadable date text. A bad field therefore leaves its cell holding
        ' whatever it held before instead of stopping the import, and no failure is ever reported
        ' to the caller.
        On Error Resume Next
        ' The leading "//" searches the whole document at any depth, and SelectSingleNode returns
        ' only the first match, so only the first such element is imported. Any namespace prefix
        ' contained in strVar must be defined in nsmgr; otherwise the call raises an error, Resume
        ' Next skips the assignment, and RootNode stays Nothing.
        Dim RootNode As Xml.XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing root element, or a lookup that failed above, leaves every sheet untouched.
        If RootNode Is Nothing Then Exit Sub

        If RootNode.HasChildNodes Then

            Dim xNode As Xml.XmlNode
            ' rowindex is shared by the four appending sheets but is re-read from each target
            ' sheet before use. rowindexI through rowIndexVI each belong to one sheet and start at
            ' 0 on every call, so those five sheets are written from the top down, over whatever
            ' rows they already hold.
            Dim rowindex, rowindexI, rowindexII, rowIndexIII, rowIndexIV, rowIndexV, rowIndexVI, intctr As Integer
            Dim strTemp As String = ""
            rowindex = 0 : rowindexI = 0 : rowindexII = 0 : rowIndexIII = 0 : rowIndexIV = 0 : rowIndexV = 0 : rowIndexVI = 0

            ' Children are processed in document order, so the n-th element of one kind lands on
            ' the n-th row its sheet logic assigns. Elements of different kinds may be interleaved
            ' freely, because each kind keeps its own row position.
            For noOfchild As Integer = 0 To RootNode.ChildNodes.Count - 1
                xNode = RootNode.ChildNodes(noOfchild)
                If xNode Is Nothing Then
                Else
                    ' Replace removes every occurrence of strVar anywhere in the name, not only a
                    ' leading one. Names that match no Case fall through and are ignored,
                    ' including text or comment nodes such as #text.
                    Select Case xNode.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"
                            ' HasChildNodes is also true for an element that holds only text, so
                            ' such an element still reaches the row logic even though no Case
                            ' below matches its #text child and no cell gets written.
                            If xNode.HasChildNodes Then
                                ' The next free row is taken to be NonEmptyRowCount. For example,
                                ' with three filled rows and RowCount 3, rowindex is 3; the line
                                ' after next grows RowCount to 4, and the element fills row 3. If
                                ' none of an element's grandchildren match, nothing is written, so
                                ' NonEmptyRowCount does not move and the next element of this kind
                                ' reuses that same row.
                                rowindex = sprSchITR2FAA_Sheet1.NonEmptyRowCount
                                ' A floor so that the row index used in Cells is never negative.
                                If rowindex < 0 Then rowindex = 0
                                ' Grows the sheet by exactly one row, which is all that is needed
                                ' because each element writes only to the single row rowindex.
                                If rowindex >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                ' Grandchildren are matched by name, so their order inside the
                                ' element does not matter. A repeated name overwrites the same
                                ' cell, and the last value wins. A field that is absent leaves its
                                ' cell as it was, which on a pre-filled row means the old content
                                ' stays.
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim CXNode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If CXNode Is Nothing Then Continue For
                                    Select Case CXNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 0).Text = CXNode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 1).Text = CXNode.InnerText
                                        Case "Bankname"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 2).Text = CXNode.InnerText
                                        Case "AddressOfBank"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 3).Text = CXNode.InnerText
                                        Case "ZipCode"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 4).Text = CXNode.InnerText
                                        Case "ForeignAccountNumber"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 5).Text = CXNode.InnerText
                                        Case "OwnerStatus"
                                            ' Assigned to Value as the raw string, with no numeric
                                            ' conversion, unlike the balance columns below.
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 6).Value = CXNode.InnerText
                                        Case "AccOpenDate"
                                            ' CDate parses the text with the current culture, and
                                            ' Format writes it back day first, so "2019-04-01"
                                            ' becomes "01/04/2019". Text that CDate cannot read
                                            ' raises an error that Resume Next swallows, which
                                            ' leaves this date cell unchanged.
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 7).Text = Format(CDate(CXNode.InnerText), "dd/MM/yyyy")
                                        Case "PeakBalanceDuringYear"
                                            ' Val reads leading numeric characters, with '.' as
                                            ' the decimal separator, and returns 0 when there are
                                            ' none. So "125000.50" gives 125000.5, "1,25,000"
                                            ' stops at the comma and gives 1, and "NA" gives 0. A
                                            ' non-numeric amount becomes a number instead of
                                            ' raising an error.
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 8).Value = Val(CXNode.InnerText)
                                        Case "ClosingBalance"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 9).Value = Val(CXNode.InnerText)
                                        Case "IntrstAccured"
                                            sprSchITR2FAA_Sheet1.Cells(rowindex, 10).Value = Val(CXNode.InnerText)
                                    End Select
                                Next
                                ' For these four sheets the increment does not carry over: the
                                ' next element of any kind re-reads rowindex from its own sheet's
                                ' NonEmptyRowCount before writing.
                                rowindex += 1
                            End If
                        ' Same appending pattern as the bank rows, but into sprSchITR2FA2_Sheet1,
                        ' which uses twelve columns (0 to 11).
                        Case "DtlsForeignCustodialAcc"
                            If xNode.HasChildNodes Then
                                ' Because the position is re-read from this sheet, a row count
                                ' left in rowindex by another sheet never affects where this
                                ' element goes.
                                rowindex = sprSchITR2FA2_Sheet1.NonEmptyRowCount
                                If rowindex < 0 Then rowindex = 0
                                If rowindex >= sprSchITR2FA2_Sheet1.RowCount Then sprSchITR2FA2_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim CXNode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If CXNode Is Nothing Then Continue For
                                    Select Case CXNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 0).Text = CXNode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 1).Text = CXNode.InnerText
                                        Case "FinancialInstName"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 2).Text = CXNode.InnerText
                                        Case "FinancialInstAddress"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 3).Text = CXNode.InnerText
                                        Case "ZipCode"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 4).Text = CXNode.InnerText
                                        Case "AccountNumber"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 5).Text = CXNode.InnerText
                                        Case "Status"
                                            ' Status is written through Text here, whereas the
                                            ' matching owner-status field of the bank sheet is
                                            ' written through Value.
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 6).Text = CXNode.InnerText
                                        Case "AccOpenDate"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 7).Text = Format(CDate(CXNode.InnerText), "dd/MM/yyyy")
                                        Case "PeakBalanceDuringPeriod"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 8).Value = Val(CXNode.InnerText)
                                        Case "ClosingBalance"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 9).Value = Val(CXNode.InnerText)
                                        Case "GrossAmtPaidCredited"
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 10).Value = Val(CXNode.InnerText)
                                        Case "NatureOfAmount"
                                            ' NatureOfAmount is stored as the raw string in Value;
                                            ' only columns 8 to 10 pass through Val.
                                            sprSchITR2FA2_Sheet1.Cells(rowindex, 11).Value = CXNode.InnerText
                                    End Select
                                Next
                                rowindex += 1
                            End If
                        ' Third appending sheet, sprSchITR2FA3_Sheet1, using the same
                        ' NonEmptyRowCount positioning and twelve columns.
                        Case "DtlsForeignEquityDebtInterest"
                            If xNode.HasChildNodes Then
                                rowindex = sprSchITR2FA3_Sheet1.NonEmptyRowCount
                                If rowindex < 0 Then rowindex = 0
                                If rowindex >= sprSchITR2FA3_Sheet1.RowCount Then sprSchITR2FA3_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 1).Text = cXnode.InnerText
                                        Case "NameOfEntity"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 2).Text = cXnode.InnerText
                                        Case "AddressOfEntity"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 3).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 4).Text = cXnode.InnerText
                                        Case "NatureOfEntity"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 5).Text = cXnode.InnerText
                                        Case "InterestAcquiringDate"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 6).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "InitialValOfInvstmnt"
                                            ' InitialValOfInvstmnt goes into Text exactly as
                                            ' received, without Val, so non-numeric text is not
                                            ' turned into 0 here, unlike columns 8 to 10.
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 7).Text = cXnode.InnerText
                                        Case "PeakBalanceDuringPeriod"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 8).Value = Val(cXnode.InnerText)
                                        Case "ClosingBalance"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 9).Value = Val(cXnode.InnerText)
                                        Case "TotGrossAmtPaidCredited"
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 10).Value = Val(cXnode.InnerText)
                                        Case "TotGrossProceeds"
                                            ' TotGrossProceeds is stored as the raw string in
                                            ' Value, not converted with Val.
                                            sprSchITR2FA3_Sheet1.Cells(rowindex, 11).Value = cXnode.InnerText
                                    End Select
                                Next
                                rowindex += 1
                            End If
                        ' Fourth appending sheet, sprSchITR2FA4_Sheet1, with eight columns (0 to
                        ' 7). None of its amounts pass through Val; columns 6 and 7 receive the
                        ' raw text.
                        Case "DtlsForeignCashValueInsurance"
                            If xNode.HasChildNodes Then
                                rowindex = sprSchITR2FA4_Sheet1.NonEmptyRowCount
                                If rowindex < 0 Then rowindex = 0
                                If rowindex >= sprSchITR2FA4_Sheet1.RowCount Then sprSchITR2FA4_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 1).Text = cXnode.InnerText
                                        Case "FinancialInstName"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 2).Text = cXnode.InnerText
                                        Case "FinancialInstAddress"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 3).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 4).Text = cXnode.InnerText
                                        Case "ContractDate"
                                            ' ContractDate follows the same CDate and Format path,
                                            ' so unreadable text leaves column 5 unchanged.
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 5).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "CashValOrSurrenderVal"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 6).Text = cXnode.InnerText
                                        Case "TotGrossAmtPaidCredited"
                                            sprSchITR2FA4_Sheet1.Cells(rowindex, 7).Text = cXnode.InnerText
                                    End Select
                                Next
                                rowindex += 1
                            End If
                        ' From here on, the five sheets use counters that start at 0 for this call
                        ' instead of NonEmptyRowCount, so they replace rows from the top rather
                        ' than append. For example, if the sheet has RowCount 2 with existing data
                        ' and three DetailsFinancialInterest elements arrive, rows 0 and 1 are
                        ' overwritten and a third row is added.
                        Case "DetailsFinancialInterest"
                            If xNode.HasChildNodes Then
                                ' The sheet grows only once the counter reaches RowCount. Starting
                                ' from RowCount 0, every element adds one row; with a larger
                                ' RowCount, the existing rows are reused first.
                                If rowindexI >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 1).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            ' ZipCode goes to the last column (13) rather than
                                            ' next to the country fields; columns follow the
                                            ' sheet's layout, not the XML order.
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 13).Text = cXnode.InnerText
                                        Case "NatureOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 2).Text = cXnode.InnerText
                                        Case "NameOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 3).Text = cXnode.InnerText
                                        Case "AddressOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 4).Text = cXnode.InnerText
                                        Case "NatureOfInt"
                                            ' NatureOfInt is stored as the raw string in Value.
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 5).Value = cXnode.InnerText
                                        Case "DateHeld"
                                            ' Same date handling as the other schedules; a
                                            ' DateHeld that CDate cannot parse leaves column 6
                                            ' unchanged.
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 6).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 7).Value = Val(cXnode.InnerText)
                                        Case "IncFromInt"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 8).Value = Val(cXnode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 9).Text = cXnode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 10).Value = Val(cXnode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 11).Value = cXnode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAB_Sheet1.Cells(rowindexI, 12).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' The counter advances even when no grandchild matched, so an
                                ' element with unrecognised content leaves an untouched row and
                                ' pushes the next element down. The appending sheets behave
                                ' differently: there, the row would be reused.
                                rowindexI += 1
                            End If
                        ' Counter-based overwriting again, this time into sprITR2SchFAC_Sheet1
                        ' with rowindexII.
                        Case "DetailsImmovableProperty"
                            If xNode.HasChildNodes Then
                                ' Same one-row growth rule, tied to rowindexII.
                                If rowindexII >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 1).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            ' ZipCode sits at column 11, after IncTaxSchNo at
                                            ' column 10.
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 11).Text = cXnode.InnerText
                                        Case "AddressOfProperty"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 2).Text = cXnode.InnerText
                                        Case "Ownership"
                                            ' Ownership is stored as the raw string in Value.
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 3).Value = cXnode.InnerText
                                        Case "DateOfAcq"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 4).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 5).Value = Val(cXnode.InnerText)
                                        Case "IncDrvProperty"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 6).Value = Val(cXnode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 7).Text = cXnode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 8).Value = Val(cXnode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 9).Value = cXnode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAC_Sheet1.Cells(rowindexII, 10).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' rowindexII advances once per element, whether or not any cell
                                ' was written.
                                rowindexII += 1
                            End If
                        ' Into sprITR2SchFAD_Sheet1 with rowIndexIII. The columns mirror the
                        ' immovable-property sheet one for one, with NatureOfAsset in column 2 and
                        ' IncDrvAsset in column 6.
                        Case "DetailsOthAssets"
                            If xNode.HasChildNodes Then
                                ' Same one-row growth rule, tied to rowIndexIII.
                                If rowIndexIII >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 1).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            ' ZipCode is again last, at column 11.
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 11).Text = cXnode.InnerText
                                        Case "NatureOfAsset"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 2).Text = cXnode.InnerText
                                        Case "Ownership"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 3).Value = cXnode.InnerText
                                        Case "DateOfAcq"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 4).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 5).Value = Val(cXnode.InnerText)
                                        Case "IncDrvAsset"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 6).Value = Val(cXnode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 7).Text = cXnode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 8).Value = Val(cXnode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 9).Value = cXnode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAD_Sheet1.Cells(rowIndexIII, 10).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' rowIndexIII advances once per element, whether or not any cell
                                ' was written.
                                rowIndexIII += 1
                            End If
                        ' Into sprITR2SchFAE_Sheet1 with rowIndexIV. This layout puts the
                        ' institution name and address first and the country name, code and ZIP in
                        ' columns 10 to 12, and it has no date field, so CDate is never involved.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If xNode.HasChildNodes Then
                                ' Same one-row growth rule, tied to rowIndexIV.
                                If rowIndexIV >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "NameOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 0).Text = cXnode.InnerText
                                        Case "AddressOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 1).Text = cXnode.InnerText
                                        Case "CountryName"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 10).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 11).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 12).Text = cXnode.InnerText
                                        Case "NameMentionedInAccnt"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 2).Text = cXnode.InnerText
                                        Case "InstitutionAccountNumber"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 3).Text = cXnode.InnerText
                                        Case "PeakBalanceOrInvestment"
                                            ' Only PeakBalanceOrInvestment is converted with Val
                                            ' in this sheet.
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 4).Value = Val(cXnode.InnerText)
                                        Case "IncAccuredTaxFlag"
                                            ' IncAccuredTaxFlag is stored as the raw string in
                                            ' Value.
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 5).Value = cXnode.InnerText
                                        Case "IncAccuredInAcc"
                                            ' IncAccuredInAcc and IncOfferedAmt (columns 6 and 7)
                                            ' go into Text as received, without Val.
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 6).Text = cXnode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 7).Text = cXnode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 8).Value = cXnode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAE_Sheet1.Cells(rowIndexIV, 9).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' rowIndexIV advances once per element, whether or not any cell
                                ' was written.
                                rowIndexIV += 1
                            End If
                        ' Into sprITR2SchFAF_Sheet1 with rowIndexV, the widest layout here, at 17
                        ' columns (0 to 16), with ZipCode in the last column.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If xNode.HasChildNodes Then
                                ' Same one-row growth rule, tied to rowIndexV.
                                If rowIndexV >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 1).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 16).Text = cXnode.InnerText
                                        Case "NameOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 2).Text = cXnode.InnerText
                                        Case "AddressOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 3).Text = cXnode.InnerText
                                        Case "NameOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 4).Text = cXnode.InnerText
                                        Case "AddressOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 5).Text = cXnode.InnerText
                                        Case "NameOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 6).Text = cXnode.InnerText
                                        Case "AddressOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 7).Text = cXnode.InnerText
                                        Case "NameOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 8).Text = cXnode.InnerText
                                        Case "AddressOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 9).Text = cXnode.InnerText
                                        Case "DateHeld"
                                            ' DateHeld uses the same CDate and Format path;
                                            ' unreadable text leaves column 10 unchanged.
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 10).Text = Format(CDate(cXnode.InnerText), "dd/MM/yyyy")
                                        Case "IncDrvTaxFlag"
                                            ' IncDrvTaxFlag is stored as the raw string in Value.
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 11).Value = cXnode.InnerText
                                        Case "IncDrvFromTrust"
                                            ' IncDrvFromTrust, and IncOfferedAmt below, are
                                            ' written as raw text; no amount in this sheet passes
                                            ' through Val.
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 12).Text = cXnode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 13).Text = cXnode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 14).Value = cXnode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAF_Sheet1.Cells(rowIndexV, 15).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' rowIndexV advances once per element, whether or not any cell was
                                ' written.
                                rowIndexV += 1
                            End If
                        ' Into sprITR2SchFAG_Sheet1 with rowIndexVI: eleven columns, ZipCode at
                        ' column 10, and no date field.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If xNode.HasChildNodes Then
                                ' Same one-row growth rule, tied to rowIndexVI.
                                If rowIndexVI >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                For CNode As Integer = 0 To xNode.ChildNodes.Count - 1
                                    Dim cXnode As Xml.XmlNode = xNode.ChildNodes(CNode)
                                    If cXnode Is Nothing Then Continue For
                                    Select Case cXnode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 0).Text = cXnode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 1).Text = cXnode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 10).Text = cXnode.InnerText
                                        Case "NameOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 2).Text = cXnode.InnerText
                                        Case "AddressOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 3).Text = cXnode.InnerText
                                        Case "IncDerived"
                                            ' IncDerived is written as raw text, without Val; no
                                            ' amount in this sheet is converted.
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 4).Text = cXnode.InnerText
                                        Case "NatureOfInc"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 5).Text = cXnode.InnerText
                                        Case "IncDrvTaxFlag"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 6).Value = cXnode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 7).Text = cXnode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 8).Value = cXnode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAG_Sheet1.Cells(rowIndexVI, 9).Text = cXnode.InnerText
                                    End Select
                                Next
                                ' The counter ends equal to the number of such elements processed.
                                ' It is local to the call, so a second call starts again at row 0
                                ' and overwrites these rows.
                                rowIndexVI += 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
