' Copies one schedule of foreign-asset records from an imported XML document into ten grid sheets
' on the form, one sheet per record type. ImportScheduleFA locates the schedule element by XPath
' and walks its direct children in document order. It matches each child on its element name with
' the namespace prefix removed, and maps each recognised field to a fixed column of one grid row.
' The first four record types append below whatever rows their sheet already holds. The other six
' fill their sheets from row 0, using counters that start afresh on every call. Sheets grow by one
' row at a time, only when a record would fall past the current row count.
Imports System.Xml
Partial Public Class frmITR3_19
    Inherits System.Windows.Forms.Form
#Region "Import"
    ''' <summary>
    ''' strVar is the namespace prefix text and RootNodeName is the schedule element's local name;
    ''' nsmgr has to resolve that prefix for the XPath query to match anything. XmlDoc and nsmgr are
    ''' only read here, even though they are passed ByRef. The method's only output is the grid
    ''' cells it fills.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any runtime error skips just the failing statement and execution carries on with the
        ' next one. For example, CDate rejecting a malformed or blank date leaves that one cell
        ' unchanged, while the rest of the record and all later records still import. No error
        ' reaches the caller.
        On Error Resume Next

        Dim XMLCurrNode As XmlNode
        Dim XMLNode As XmlNode
        Dim XMLNode1 As XmlNode

        ' The // axis searches the whole document, so the schedule is found at any depth. Only the
        ' first matching element is used, and a second element with the same name would be
        ' ignored. strVar is joined directly to the name, so it must already carry its own
        ' separator, such as a trailing colon for a qualified name.
        XMLNode1 = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' When the file has no such schedule there is nothing to import, and every grid is left
        ' exactly as it was.
        If XMLNode1 Is Nothing Then Exit Sub
        Dim i As Integer
        Dim j As Integer
        Dim k As Integer
        ' l, m, n, o, p and q hold the next row for the last six record types. As locals they are
        ' 0 at the start of each call and are never read back from the sheets, so those grids are
        ' written from the top and overwrite any rows already there. j serves the first four
        ' record types.
        Dim l As Integer
        Dim m As Integer
        Dim n As Integer
        Dim o As Integer
        Dim p As Integer
        Dim q As Integer
        Dim atxt As String = ""
        If XMLNode1.HasChildNodes = True Then
            ' Children are visited in document order, so grid rows appear in the same order as the
            ' records in the file. Elements whose names match no case below, along with text or
            ' comment nodes, fall through the Select and are ignored.
            For i = 0 To XMLNode1.ChildNodes.Count - 1

                XMLNode = XMLNode1.ChildNodes(i)

                If XMLNode Is Nothing Then Continue For

                ' Replace removes every occurrence of the prefix text anywhere in the name, not
                ' only a leading one, before the name is compared.
                Select Case XMLNode.Name.Replace(strVar, "") 'This value can be hardcoded, but done this way so that Import can be reused
                    Case "DetailsForiegnBank"
                        ' A record element with no children writes nothing and claims no row.
                        If XMLNode.HasChildNodes = True Then
                            ' The target row is re-read from the sheet for every record instead of
                            ' being carried forward. Each record therefore lands after the rows
                            ' that already hold data, including rows left by an earlier import or
                            ' typed by the user. Example: if NonEmptyRowCount reports 3, this
                            ' record is written to row 3; once that row is filled, the next bank
                            ' record sees 4 and goes to row 4.
                            j = sprSchITR2FAA_Sheet1.NonEmptyRowCount

                            ' Keeps the row index from going below 0, so the cell writes always
                            ' address a valid row number.
                            If j < 0 Then j = 0

                            ' Grows the sheet by exactly one row when the target row lies past its
                            ' end. Example: RowCount 3 and j 3 gives RowCount 4, which makes row 3
                            ' writable. Without this step, the cell writes would fail silently
                            ' under On Error Resume Next and the record would be lost.
                            If j >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1

                            ' Each recognised field goes to a fixed column of row j, so the order
                            ' of fields in the file does not matter. If a field appears twice in
                            ' one record, the later value overwrites the earlier one.
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FAA_Sheet1.Cells(j, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FAA_Sheet1.Cells(j, 1).Text = XMLCurrNode.InnerText
                                    Case "Bankname"
                                        sprSchITR2FAA_Sheet1.Cells(j, 2).Text = XMLCurrNode.InnerText
                                    Case "AddressOfBank"
                                        sprSchITR2FAA_Sheet1.Cells(j, 3).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprSchITR2FAA_Sheet1.Cells(j, 4).Text = XMLCurrNode.InnerText
                                    Case "ForeignAccountNumber"
                                        sprSchITR2FAA_Sheet1.Cells(j, 5).Text = XMLCurrNode.InnerText
                                    Case "OwnerStatus"
                                        ' The owner status is assigned as the cell's Value rather
                                        ' than its Text, as the status, flag and schedule fields
                                        ' are in every sheet below.
                                        sprSchITR2FAA_Sheet1.Cells(j, 6).Value = XMLCurrNode.InnerText
                                    Case "AccOpenDate"
                                        ' CDate parses the file's date and Format rewrites it as
                                        ' two-digit day, two-digit month and four-digit year
                                        ' separated by slashes. Text that CDate cannot read raises
                                        ' an error, which is swallowed, and column 7 keeps its
                                        ' previous content.
                                        sprSchITR2FAA_Sheet1.Cells(j, 7).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "PeakBalanceDuringYear"
                                        ' Val reads only the leading number and ignores everything
                                        ' after it. So "2500.75" becomes 2500.75, "1,000" becomes
                                        ' 1, and non-numeric text becomes 0. The cell therefore
                                        ' always receives a number.
                                        sprSchITR2FAA_Sheet1.Cells(j, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "ClosingBalance"
                                        sprSchITR2FAA_Sheet1.Cells(j, 9).Value = Val(XMLCurrNode.InnerText)
                                    Case "IntrstAccured"
                                        sprSchITR2FAA_Sheet1.Cells(j, 10).Value = Val(XMLCurrNode.InnerText)
                                End Select
                            Next
                            j += 1
                        End If

                    ' Custodial accounts follow the same append-below-existing-rows pattern in
                    ' their own sheet, with twelve columns. The nature of the amount, in the last
                    ' column, is assigned as a raw Value.
                    Case "DtlsForeignCustodialAcc"
                        If XMLNode.HasChildNodes = True Then
                            j = sprSchITR2FA2_Sheet1.NonEmptyRowCount

                            If j < 0 Then j = 0

                            If j >= sprSchITR2FA2_Sheet1.RowCount Then sprSchITR2FA2_Sheet1.RowCount += 1

                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FA2_Sheet1.Cells(j, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FA2_Sheet1.Cells(j, 1).Text = XMLCurrNode.InnerText
                                    Case "FinancialInstName"
                                        sprSchITR2FA2_Sheet1.Cells(j, 2).Text = XMLCurrNode.InnerText
                                    Case "FinancialInstAddress"
                                        sprSchITR2FA2_Sheet1.Cells(j, 3).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprSchITR2FA2_Sheet1.Cells(j, 4).Text = XMLCurrNode.InnerText
                                    Case "AccountNumber"
                                        sprSchITR2FA2_Sheet1.Cells(j, 5).Text = XMLCurrNode.InnerText
                                    Case "Status"
                                        sprSchITR2FA2_Sheet1.Cells(j, 6).Value = XMLCurrNode.InnerText
                                    Case "AccOpenDate"
                                        ' The opening date goes through the same CDate-and-Format
                                        ' conversion as the bank records, so a blank or unreadable
                                        ' date leaves column 7 unchanged.
                                        sprSchITR2FA2_Sheet1.Cells(j, 7).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "PeakBalanceDuringPeriod"
                                        sprSchITR2FA2_Sheet1.Cells(j, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "ClosingBalance"
                                        sprSchITR2FA2_Sheet1.Cells(j, 9).Value = Val(XMLCurrNode.InnerText)
                                    Case "GrossAmtPaidCredited"
                                        sprSchITR2FA2_Sheet1.Cells(j, 10).Value = Val(XMLCurrNode.InnerText)
                                    Case "NatureOfAmount"
                                        sprSchITR2FA2_Sheet1.Cells(j, 11).Value = XMLCurrNode.InnerText
                                End Select
                            Next
                            j += 1
                        End If

                    ' Equity and debt interests use the same append pattern. Only the balances and
                    ' gross amount paid in columns 8 to 10 go through Val. The initial investment
                    ' value goes to Text and the gross proceeds to Value exactly as written in the
                    ' file.
                    Case "DtlsForeignEquityDebtInterest"
                        If XMLNode.HasChildNodes = True Then
                            j = sprSchITR2FA3_Sheet1.NonEmptyRowCount

                            If j < 0 Then j = 0

                            If j >= sprSchITR2FA3_Sheet1.RowCount Then sprSchITR2FA3_Sheet1.RowCount += 1

                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FA3_Sheet1.Cells(j, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FA3_Sheet1.Cells(j, 1).Text = XMLCurrNode.InnerText
                                    Case "NameOfEntity"
                                        sprSchITR2FA3_Sheet1.Cells(j, 2).Text = XMLCurrNode.InnerText
                                    Case "AddressOfEntity"
                                        sprSchITR2FA3_Sheet1.Cells(j, 3).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprSchITR2FA3_Sheet1.Cells(j, 4).Text = XMLCurrNode.InnerText
                                    Case "NatureOfEntity"
                                        sprSchITR2FA3_Sheet1.Cells(j, 5).Text = XMLCurrNode.InnerText
                                    Case "InterestAcquiringDate"
                                        ' The acquiring date is converted to day/month/year text,
                                        ' and an unreadable date leaves column 6 untouched.
                                        sprSchITR2FA3_Sheet1.Cells(j, 6).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "InitialValOfInvstmnt"
                                        sprSchITR2FA3_Sheet1.Cells(j, 7).Text = XMLCurrNode.InnerText
                                    Case "PeakBalanceDuringPeriod"
                                        sprSchITR2FA3_Sheet1.Cells(j, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "ClosingBalance"
                                        sprSchITR2FA3_Sheet1.Cells(j, 9).Value = Val(XMLCurrNode.InnerText)
                                    Case "TotGrossAmtPaidCredited"
                                        sprSchITR2FA3_Sheet1.Cells(j, 10).Value = Val(XMLCurrNode.InnerText)
                                    Case "TotGrossProceeds"
                                        sprSchITR2FA3_Sheet1.Cells(j, 11).Value = XMLCurrNode.InnerText
                                End Select
                            Next
                            j += 1
                        End If

                    ' Cash-value insurance records use only eight columns. After the contract date
                    ' in column 5, the surrender value and the gross amount are copied as text,
                    ' with no numeric conversion.
                    Case "DtlsForeignCashValueInsurance"
                        If XMLNode.HasChildNodes = True Then
                            j = sprSchITR2FA4_Sheet1.NonEmptyRowCount

                            If j < 0 Then j = 0

                            If j >= sprSchITR2FA4_Sheet1.RowCount Then sprSchITR2FA4_Sheet1.RowCount += 1

                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FA4_Sheet1.Cells(j, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FA4_Sheet1.Cells(j, 1).Text = XMLCurrNode.InnerText
                                    Case "FinancialInstName"
                                        sprSchITR2FA4_Sheet1.Cells(j, 2).Text = XMLCurrNode.InnerText
                                    Case "FinancialInstAddress"
                                        sprSchITR2FA4_Sheet1.Cells(j, 3).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprSchITR2FA4_Sheet1.Cells(j, 4).Text = XMLCurrNode.InnerText
                                    Case "ContractDate"
                                        sprSchITR2FA4_Sheet1.Cells(j, 5).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "CashValOrSurrenderVal"
                                        sprSchITR2FA4_Sheet1.Cells(j, 6).Text = XMLCurrNode.InnerText
                                    Case "TotGrossAmtPaidCredited"
                                        sprSchITR2FA4_Sheet1.Cells(j, 7).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            j += 1
                        End If

                    ' From here on, each record type keeps its own counter instead of asking the
                    ' sheet for its filled rows. The first record of a call therefore always lands
                    ' in row 0, even when the sheet already holds data.
                    Case "DetailsFinancialInterest"
                        If XMLNode.HasChildNodes = True Then
                            ' A row is added only when the counter reaches RowCount. Example: with
                            ' RowCount 1 and l at 0, the record writes straight into row 0; the
                            ' next record finds l at 1 and grows the sheet to 2 rows.
                            If l >= sprITR2SchFAB_Sheet1.RowCount Then
                                sprITR2SchFAB_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAB_Sheet1.Cells(l, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAB_Sheet1.Cells(l, 1).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        ' ZipCode is placed in the last column, 13, rather than
                                        ' beside the country columns. The grid's column order
                                        ' differs from the order of the XML elements, and the
                                        ' mapping is done by name.
                                        sprITR2SchFAB_Sheet1.Cells(l, 13).Text = XMLCurrNode.InnerText
                                    Case "NatureOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(l, 2).Text = XMLCurrNode.InnerText
                                    Case "NameOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(l, 3).Text = XMLCurrNode.InnerText
                                    Case "AddressOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(l, 4).Text = XMLCurrNode.InnerText
                                    Case "NatureOfInt"
                                        ' Amounts in this sheet go through Val into Value,
                                        ' descriptive fields go to Text, and coded fields such as
                                        ' this one are assigned to Value unchanged.
                                        sprITR2SchFAB_Sheet1.Cells(l, 5).Value = XMLCurrNode.InnerText
                                    Case "DateHeld"
                                        sprITR2SchFAB_Sheet1.Cells(l, 6).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        sprITR2SchFAB_Sheet1.Cells(l, 7).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncFromInt"
                                        sprITR2SchFAB_Sheet1.Cells(l, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAB_Sheet1.Cells(l, 9).Text = XMLCurrNode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAB_Sheet1.Cells(l, 10).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAB_Sheet1.Cells(l, 11).Value = XMLCurrNode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAB_Sheet1.Cells(l, 12).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            ' Only records that have children advance the counter, so an empty
                            ' element leaves no blank row between filled ones.
                            l += 1
                        End If

                    ' Immovable property records go to their own sheet through counter m. The
                    ' layout mirrors the financial-interest sheet without the entity columns, and
                    ' ZipCode sits in the last column, 11.
                    Case "DetailsImmovableProperty"
                        If XMLNode.HasChildNodes = True Then
                            If m >= sprITR2SchFAC_Sheet1.RowCount Then
                                sprITR2SchFAC_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAC_Sheet1.Cells(m, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAC_Sheet1.Cells(m, 1).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAC_Sheet1.Cells(m, 11).Text = XMLCurrNode.InnerText
                                    Case "AddressOfProperty"
                                        sprITR2SchFAC_Sheet1.Cells(m, 2).Text = XMLCurrNode.InnerText
                                    Case "Ownership"
                                        sprITR2SchFAC_Sheet1.Cells(m, 3).Value = XMLCurrNode.InnerText
                                    Case "DateOfAcq"
                                        ' The acquisition date is reformatted to day/month/year,
                                        ' and an unreadable date leaves column 4 as it was.
                                        sprITR2SchFAC_Sheet1.Cells(m, 4).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        sprITR2SchFAC_Sheet1.Cells(m, 5).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncDrvProperty"
                                        sprITR2SchFAC_Sheet1.Cells(m, 6).Value = Val(XMLCurrNode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAC_Sheet1.Cells(m, 7).Text = XMLCurrNode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAC_Sheet1.Cells(m, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAC_Sheet1.Cells(m, 9).Value = XMLCurrNode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAC_Sheet1.Cells(m, 10).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            ' Advances m only after the record is written, so the next property
                            ' record's row-growth check compares against the updated index.
                            m += 1
                        End If

                    ' Other assets use counter n with the same twelve-column layout as the
                    ' property sheet. Column 2 holds the nature of the asset and column 6 the
                    ' income derived from it.
                    Case "DetailsOthAssets"
                        If XMLNode.HasChildNodes = True Then
                            If n >= sprITR2SchFAD_Sheet1.RowCount Then
                                sprITR2SchFAD_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAD_Sheet1.Cells(n, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAD_Sheet1.Cells(n, 1).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAD_Sheet1.Cells(n, 11).Text = XMLCurrNode.InnerText
                                    Case "NatureOfAsset"
                                        sprITR2SchFAD_Sheet1.Cells(n, 2).Text = XMLCurrNode.InnerText
                                    Case "Ownership"
                                        sprITR2SchFAD_Sheet1.Cells(n, 3).Value = XMLCurrNode.InnerText
                                    Case "DateOfAcq"
                                        ' The acquisition date is converted with CDate and written
                                        ' as day/month/year text.
                                        sprITR2SchFAD_Sheet1.Cells(n, 4).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        sprITR2SchFAD_Sheet1.Cells(n, 5).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncDrvAsset"
                                        sprITR2SchFAD_Sheet1.Cells(n, 6).Value = Val(XMLCurrNode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAD_Sheet1.Cells(n, 7).Text = XMLCurrNode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAD_Sheet1.Cells(n, 8).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAD_Sheet1.Cells(n, 9).Value = XMLCurrNode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAD_Sheet1.Cells(n, 10).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            n += 1
                        End If

                    ' For signing-authority records, counter o, the institution's name and address
                    ' take columns 0 and 1. Country name, country code and ZipCode move to columns
                    ' 10 to 12, so this is the one layout that does not begin with the country.
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If XMLNode.HasChildNodes = True Then
                            If o >= sprITR2SchFAE_Sheet1.RowCount Then
                                sprITR2SchFAE_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")

                                    Case "NameOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(o, 0).Text = XMLCurrNode.InnerText
                                    Case "AddressOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(o, 1).Text = XMLCurrNode.InnerText
                                    Case "CountryName"
                                        sprITR2SchFAE_Sheet1.Cells(o, 10).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAE_Sheet1.Cells(o, 11).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAE_Sheet1.Cells(o, 12).Text = XMLCurrNode.InnerText
                                    Case "NameMentionedInAccnt"
                                        sprITR2SchFAE_Sheet1.Cells(o, 2).Text = XMLCurrNode.InnerText
                                    Case "InstitutionAccountNumber"
                                        sprITR2SchFAE_Sheet1.Cells(o, 3).Text = XMLCurrNode.InnerText
                                    Case "PeakBalanceOrInvestment"
                                        ' The peak balance is converted with Val, while the
                                        ' accrued and offered income amounts below are copied as
                                        ' text without conversion.
                                        sprITR2SchFAE_Sheet1.Cells(o, 4).Value = Val(XMLCurrNode.InnerText)
                                    Case "IncAccuredTaxFlag"
                                        sprITR2SchFAE_Sheet1.Cells(o, 5).Value = XMLCurrNode.InnerText
                                    Case "IncAccuredInAcc"
                                        sprITR2SchFAE_Sheet1.Cells(o, 6).Text = XMLCurrNode.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAE_Sheet1.Cells(o, 7).Text = XMLCurrNode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAE_Sheet1.Cells(o, 8).Value = XMLCurrNode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAE_Sheet1.Cells(o, 9).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            o += 1
                        End If

                    ' Trust records, counter p, have the widest layout: seventeen columns, from
                    ' the country in columns 0 and 1 through to ZipCode in column 16.
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If XMLNode.HasChildNodes = True Then
                            If p >= sprITR2SchFAF_Sheet1.RowCount Then
                                sprITR2SchFAF_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAF_Sheet1.Cells(p, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAF_Sheet1.Cells(p, 1).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAF_Sheet1.Cells(p, 16).Text = XMLCurrNode.InnerText
                                    Case "NameOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(p, 2).Text = XMLCurrNode.InnerText
                                    Case "AddressOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(p, 3).Text = XMLCurrNode.InnerText
                                    Case "NameOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(p, 4).Text = XMLCurrNode.InnerText
                                    Case "AddressOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(p, 5).Text = XMLCurrNode.InnerText
                                    Case "NameOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(p, 6).Text = XMLCurrNode.InnerText
                                    Case "AddressOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(p, 7).Text = XMLCurrNode.InnerText
                                    Case "NameOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(p, 8).Text = XMLCurrNode.InnerText
                                    Case "AddressOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(p, 9).Text = XMLCurrNode.InnerText
                                    Case "DateHeld"
                                        ' The date is reformatted to day/month/year, and an
                                        ' unreadable value leaves column 10 unchanged.
                                        sprITR2SchFAF_Sheet1.Cells(p, 10).Text = Format(CDate(XMLCurrNode.InnerText), "dd/MM/yyyy")
                                    Case "IncDrvTaxFlag"
                                        sprITR2SchFAF_Sheet1.Cells(p, 11).Value = XMLCurrNode.InnerText
                                    Case "IncDrvFromTrust"
                                        sprITR2SchFAF_Sheet1.Cells(p, 12).Text = XMLCurrNode.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAF_Sheet1.Cells(p, 13).Text = XMLCurrNode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAF_Sheet1.Cells(p, 14).Value = XMLCurrNode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAF_Sheet1.Cells(p, 15).Text = XMLCurrNode.InnerText

                                End Select
                            Next
                            p += 1
                        End If

                    ' Income from other sources, counter q, uses eleven columns with ZipCode in
                    ' column 10. The derived income and offered amount are copied as text without
                    ' Val.
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If XMLNode.HasChildNodes = True Then
                            If q >= sprITR2SchFAG_Sheet1.RowCount Then
                                sprITR2SchFAG_Sheet1.RowCount += 1
                            End If
                            For k = 0 To XMLNode.ChildNodes.Count - 1
                                XMLCurrNode = XMLNode.ChildNodes(k)
                                If XMLCurrNode Is Nothing Then Continue For
                                Select Case XMLCurrNode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAG_Sheet1.Cells(q, 0).Text = XMLCurrNode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAG_Sheet1.Cells(q, 1).Text = XMLCurrNode.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAG_Sheet1.Cells(q, 10).Text = XMLCurrNode.InnerText
                                    Case "NameOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(q, 2).Text = XMLCurrNode.InnerText
                                    Case "AddressOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(q, 3).Text = XMLCurrNode.InnerText
                                    Case "IncDerived"
                                        sprITR2SchFAG_Sheet1.Cells(q, 4).Text = XMLCurrNode.InnerText
                                    Case "NatureOfInc"
                                        sprITR2SchFAG_Sheet1.Cells(q, 5).Text = XMLCurrNode.InnerText
                                    Case "IncDrvTaxFlag"
                                        sprITR2SchFAG_Sheet1.Cells(q, 6).Value = XMLCurrNode.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAG_Sheet1.Cells(q, 7).Text = XMLCurrNode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAG_Sheet1.Cells(q, 8).Value = XMLCurrNode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAG_Sheet1.Cells(q, 9).Text = XMLCurrNode.InnerText
                                End Select
                            Next
                            ' Advances q only after the whole record is written, so the next
                            ' record of this type goes to the following row and triggers growth
                            ' only when it reaches RowCount.
                            q += 1
                        End If
                End Select
            Next
        End If
    End Sub
#End Region
End Class
