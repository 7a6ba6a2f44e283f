' Loads a foreign-asset schedule from an XML document into seven spreadsheet grids on the form,
' one grid for each kind of record. ImportScheduleFA finds the schedule element, walks its direct
' children and sends each child, by element name, to the grid for bank accounts, financial
' interests, immovable property, other assets, accounts with signing authority, trusts, or other
' income from outside India. Inside a record, each field element is matched by name and written to
' a fixed column of the current row. Along the way, enumerated codes become display text, dates
' are reformatted and amounts are parsed to numbers. Seven local row counters, one per grid,
' decide where the next record lands and grow a grid by one row when needed.
#Region "Imports"

Imports System.Xml
Imports SelriLia.GlobalCode

#End Region

Partial Public Class frmITR616
    Inherits System.Windows.Forms.Form

#Region "Import Schedules FA"
    ''' <summary>
    ''' Fills the seven grids from XmlDoc and reads nothing else back. strVar has two jobs: it
    ''' builds the XPath for the schedule element, and it is stripped from every element name before
    ''' matching. nsmgr resolves any prefix in that XPath. Records are written from row 0 of each
    ''' grid in document order. A new record type would need its own counter, its own grid and its
    ''' own Case below.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' With On Error Resume Next, a runtime error in any statement, such as a cell write or a
        ' conversion, moves execution to the next statement instead of leaving the method. One
        ' field that fails does not stop the rest of the import, and the caller gets no sign that
        ' a field was skipped.
        On Error Resume Next

        ' Because of the leading "//", SelectSingleNode returns only the first match anywhere in
        ' the document, so any later schedule element is not read. For example, with strVar "x:"
        ' the query becomes "//x:ScheduleFA", and nsmgr must map "x" for the query to resolve.
        Dim n As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFA", nsmgr)
        ' Without a schedule element there is nothing to import, and every grid keeps its current
        ' contents.
        If n Is Nothing Then
            Exit Sub
        End If
        ' A schedule element with no children also leaves every grid as it was.
        If n.HasChildNodes Then

            ' nDetailsFA holds one record element, such as one bank account. nForeignAssetAcc
            ' holds one field element inside that record.
            Dim nDetailsFA As XmlNode
            Dim nForeignAssetAcc As XmlNode
            ' Each counter is the next row to fill in its own grid. All of them start at 0, so the
            ' import writes over existing rows from the top rather than appending after them.
            Dim intRow_DetailsForiegnBank As Integer = 0
            Dim intRow_DetailsFinancialInterest As Integer = 0
            Dim intRow_DetailsImmovableProperty As Integer = 0
            Dim intRow_DetailsOthAssets As Integer = 0
            Dim intRow_DetailsOfAccntsHvngSigningAuth As Integer = 0
            Dim intRow_DetailsOfTrustOutIndiaTrustee As Integer = 0
            Dim intRow_DetailsOfOthSourcesIncOutsideIndia As Integer = 0

            ' Scratch value shared by every ownership and nature-of-interest case. It is
            ' reassigned from the element text right before each use, so no value carries over
            ' from one record to the next.
            Dim StrOwnerStatus As String = ""

            ' Children are visited in document order, and that order becomes the row order in
            ' every grid. Text, whitespace or comment nodes have names that match no Case, so they
            ' fall through without effect.
            For index As Integer = 0 To n.ChildNodes.Count - 1

                nDetailsFA = n.ChildNodes(index)
                If nDetailsFA Is Nothing Then
                    Continue For
                End If
                ' Removing strVar lets the same Case labels match whether or not the element names
                ' carry it. String.Replace removes it wherever it occurs in the name, not only at
                ' the start.
                Select Case nDetailsFA.Name.Replace(strVar, "")

                    ' Bank account records go to sprSchITR2FAA_Sheet1, one row for each
                    ' DetailsForiegnBank element.
                    Case "DetailsForiegnBank"
                        ' An element with no children is skipped and does not use up a row, so the
                        ' counter only advances for records that have content.
                        If nDetailsFA.HasChildNodes Then

                            ' The grid grows by one row only when the counter has reached
                            ' RowCount. For example, with RowCount 3 and rows 0 to 2 already
                            ' filled by this import, the fourth record raises RowCount to 4 and is
                            ' written at row 3. Rows that already exist are reused as they stand.
                            If intRow_DetailsForiegnBank >= sprSchITR2FAA_Sheet1.RowCount Then
                                sprSchITR2FAA_Sheet1.RowCount += 1
                            End If

                            ' Each field element is matched by name on its own, so the order of
                            ' fields inside a record does not matter. A field that is absent
                            ' leaves its cell holding whatever it had before.
                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                ' The field element is read fresh on each pass, so a skipped field
                                ' does not affect the ones after it.
                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    ' Columns in this grid are fixed: country name at 0, country
                                    ' code at 1, and bank details from 2 onward. ZipCode and
                                    ' IBANSWIFTCode sit last, at 13 and 14.
                                    Case "CountryName"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 0).Text = nForeignAssetAcc.InnerText


                                    Case "CountryCode"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 1).Text = nForeignAssetAcc.InnerText

                                    Case "ZipCode"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 13).Text = nForeignAssetAcc.InnerText

                                    Case "Bankname"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 2).Text = nForeignAssetAcc.InnerText


                                    Case "AddressOfBank"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 3).Text = nForeignAssetAcc.InnerText


                                    Case "NameAsInAccount"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 4).Text = nForeignAssetAcc.InnerText


                                    ' Codes from the XML become the text the grid shows, and a
                                    ' value matching none of the three codes is written unchanged.
                                    ' For example, "BENEFICIAL_OWNER" becomes "Benificial owner"
                                    ' and "OWNER" becomes "Owner".
                                    Case "OwnerStatus"
                                        StrOwnerStatus = nForeignAssetAcc.InnerText

                                        If StrOwnerStatus = "OWNER" Then
                                            StrOwnerStatus = "Owner"
                                        ElseIf StrOwnerStatus = "BENEFICIAL_OWNER" Then
                                            StrOwnerStatus = "Benificial owner"
                                        ElseIf StrOwnerStatus = "BENIFICIARY" Then
                                            StrOwnerStatus = "Benificiary"
                                        End If
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 5).Text = StrOwnerStatus


                                    Case "ForeignAccountNumber"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 6).Text = nForeignAssetAcc.InnerText

                                    ' IBANSWIFTCode goes to column 14, after ZipCode, not beside
                                    ' the account number in column 6.
                                    Case "IBANSWIFTCode"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 14).Text = nForeignAssetAcc.InnerText


                                    ' Only text that IsDate accepts is converted. For example,
                                    ' "2019-04-01" becomes "01/04/2019". Text that is not a date
                                    ' leaves the cell unchanged. CDate reads ambiguous forms by
                                    ' the current culture.
                                    Case "AccOpenDate"
                                        If IsDate(nForeignAssetAcc.InnerText) Then
                                            sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 7).Text = CDate(nForeignAssetAcc.InnerText).ToString("dd/MM/yyyy")
                                        End If

                                    ' Amounts are stored as a numeric Value rather than as Text.
                                    ' Val reads only the leading number, so "12500.50" gives
                                    ' 12500.5, and text with no leading digits gives 0, which is
                                    ' then written to the cell.
                                    Case "PeakBalanceDuringYear"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 8).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IntrstAccured"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 9).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IntrstTaxAmt"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 10).Value = Val(nForeignAssetAcc.InnerText)


                                    ' The schedule name and schedule number fields are copied as
                                    ' text even when they look numeric, so they appear exactly as
                                    ' given, leading zeros included.
                                    Case "IntrstTaxSch"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 11).Text = nForeignAssetAcc.InnerText

                                    Case "IntrstTaxSchNo"
                                        sprSchITR2FAA_Sheet1.Cells(intRow_DetailsForiegnBank, 12).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            ' The counter advances only after every field of the record has been
                            ' written, so all fields of one record land on the same row.
                            intRow_DetailsForiegnBank += 1
                        End If
                    ' Financial interest records go to sprITR2SchFAB_Sheet1 with the same row
                    ' handling as bank accounts. ZipCode again sits in the last column, 13.
                    Case "DetailsFinancialInterest"
                        If nDetailsFA.HasChildNodes Then

                            ' Same growth rule as the bank grid, but tracked by this grid's own
                            ' counter, so bank rows and interest rows never shift each other.
                            If intRow_DetailsFinancialInterest >= sprITR2SchFAB_Sheet1.RowCount Then
                                sprITR2SchFAB_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 0).Text = nForeignAssetAcc.InnerText


                                    Case "CountryCode"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 1).Text = nForeignAssetAcc.InnerText

                                    Case "ZipCode"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 13).Text = nForeignAssetAcc.InnerText

                                    Case "NatureOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 2).Text = nForeignAssetAcc.InnerText


                                    Case "NameOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 3).Text = nForeignAssetAcc.InnerText


                                    Case "AddressOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 4).Text = nForeignAssetAcc.InnerText


                                    ' NatureOfInt reuses the ownership mapping but recognises
                                    ' "DIRECT" instead of "OWNER". A value of "OWNER" here would
                                    ' pass through unchanged.
                                    Case "NatureOfInt"
                                        StrOwnerStatus = nForeignAssetAcc.InnerText

                                        If StrOwnerStatus = "DIRECT" Then
                                            StrOwnerStatus = "Direct"
                                        ElseIf StrOwnerStatus = "BENEFICIAL_OWNER" Then
                                            StrOwnerStatus = "Benificial owner"
                                        ElseIf StrOwnerStatus = "BENIFICIARY" Then
                                            StrOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 5).Text = StrOwnerStatus


                                    ' Same date handling as AccOpenDate: the text is reformatted
                                    ' to dd/MM/yyyy only when IsDate accepts it.
                                    Case "DateHeld"
                                        If IsDate(nForeignAssetAcc.InnerText) Then
                                            sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 6).Text = CDate(nForeignAssetAcc.InnerText).ToString("dd/MM/yyyy")
                                        End If


                                    Case "TotalInvestment"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 7).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IncFromInt"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 8).Value = Val(nForeignAssetAcc.InnerText)


                                    ' NatureOfInc is copied as raw text with no code mapping,
                                    ' unlike the ownership fields.
                                    Case "NatureOfInc"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 9).Text = nForeignAssetAcc.InnerText

                                    Case "IncTaxAmt"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 10).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IncTaxSch"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 11).Text = nForeignAssetAcc.InnerText


                                    Case "IncTaxSchNo"
                                        sprITR2SchFAB_Sheet1.Cells(intRow_DetailsFinancialInterest, 12).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            intRow_DetailsFinancialInterest += 1
                        End If
                    ' Immovable property records go to sprITR2SchFAC_Sheet1, with ZipCode at
                    ' column 11.
                    Case "DetailsImmovableProperty"
                        If nDetailsFA.HasChildNodes Then

                            If intRow_DetailsImmovableProperty >= sprITR2SchFAC_Sheet1.RowCount Then
                                sprITR2SchFAC_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 0).Text = nForeignAssetAcc.InnerText

                                    Case "CountryCode"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 1).Text = nForeignAssetAcc.InnerText

                                    Case "ZipCode"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 11).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfProperty"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 2).Text = nForeignAssetAcc.InnerText

                                    ' Same three ownership codes as the bank section, written to
                                    ' column 3 in this grid.
                                    Case "Ownership"
                                        StrOwnerStatus = nForeignAssetAcc.InnerText

                                        If StrOwnerStatus = "OWNER" Then
                                            StrOwnerStatus = "Owner"
                                        ElseIf StrOwnerStatus = "BENEFICIAL_OWNER" Then
                                            StrOwnerStatus = "Benificial owner"
                                        ElseIf StrOwnerStatus = "BENIFICIARY" Then
                                            StrOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 3).Text = StrOwnerStatus

                                    Case "DateOfAcq"
                                        If IsDate(nForeignAssetAcc.InnerText) Then
                                            sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 4).Text = CDate(nForeignAssetAcc.InnerText).ToString("dd/MM/yyyy")
                                        End If

                                    Case "TotalInvestment"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 5).Value = Val(nForeignAssetAcc.InnerText)


                                    ' Income derived from the property is parsed with Val into a
                                    ' number. NatureOfInc and the schedule fields beside it stay
                                    ' as text.
                                    Case "IncDrvProperty"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 6).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "NatureOfInc"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 7).Text = nForeignAssetAcc.InnerText

                                    Case "IncTaxAmt"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 8).Value = Val(nForeignAssetAcc.InnerText)

                                    Case "IncTaxSch"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 9).Text = nForeignAssetAcc.InnerText


                                    Case "IncTaxSchNo"
                                        sprITR2SchFAC_Sheet1.Cells(intRow_DetailsImmovableProperty, 10).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            intRow_DetailsImmovableProperty += 1

                        End If
                    ' Other asset records go to sprITR2SchFAD_Sheet1. The column layout matches
                    ' immovable property, except that NatureOfAsset takes column 2 and IncDrvAsset
                    ' takes column 6.
                    Case "DetailsOthAssets"
                        If nDetailsFA.HasChildNodes Then

                            If intRow_DetailsOthAssets >= sprITR2SchFAD_Sheet1.RowCount Then
                                sprITR2SchFAD_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 0).Text = nForeignAssetAcc.InnerText

                                    Case "CountryCode"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 1).Text = nForeignAssetAcc.InnerText

                                    Case "ZipCode"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 11).Text = nForeignAssetAcc.InnerText

                                    Case "NatureOfAsset"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 2).Text = nForeignAssetAcc.InnerText

                                    Case "Ownership"
                                        StrOwnerStatus = nForeignAssetAcc.InnerText

                                        If StrOwnerStatus = "OWNER" Then
                                            StrOwnerStatus = "Owner"
                                        ElseIf StrOwnerStatus = "BENEFICIAL_OWNER" Then
                                            StrOwnerStatus = "Benificial owner"
                                        ElseIf StrOwnerStatus = "BENIFICIARY" Then
                                            StrOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 3).Text = StrOwnerStatus


                                    Case "DateOfAcq"
                                        If IsDate(nForeignAssetAcc.InnerText) Then
                                            sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 4).Text = CDate(nForeignAssetAcc.InnerText).ToString("dd/MM/yyyy")
                                        End If

                                    Case "TotalInvestment"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 5).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IncDrvAsset"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 6).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "NatureOfInc"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 7).Text = nForeignAssetAcc.InnerText

                                    Case "IncTaxAmt"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 8).Value = Val(nForeignAssetAcc.InnerText)


                                    Case "IncTaxSch"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 9).Text = nForeignAssetAcc.InnerText


                                    Case "IncTaxSchNo"
                                        sprITR2SchFAD_Sheet1.Cells(intRow_DetailsOthAssets, 10).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            intRow_DetailsOthAssets += 1

                        End If
                    ' Signing-authority records go to sprITR2SchFAE_Sheet1. Unlike the other
                    ' grids, institution name and address take columns 0 and 1, and the country
                    ' fields move to columns 10 to 12.
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If nDetailsFA.HasChildNodes Then

                            If intRow_DetailsOfAccntsHvngSigningAuth >= sprITR2SchFAE_Sheet1.RowCount Then
                                sprITR2SchFAE_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "NameOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 0).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 1).Text = nForeignAssetAcc.InnerText

                                    Case "CountryName"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 10).Text = nForeignAssetAcc.InnerText

                                    Case "CountryCode"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 11).Text = nForeignAssetAcc.InnerText

                                    ' ZipCode goes to column 12, after the country name and code
                                    ' at 10 and 11.
                                    Case "ZipCode"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 12).Text = nForeignAssetAcc.InnerText

                                    Case "NameMentionedInAccnt"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 2).Text = nForeignAssetAcc.InnerText

                                    Case "InstitutionAccountNumber"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 3).Text = nForeignAssetAcc.InnerText

                                    ' Only the peak balance in this grid is stored as a number.
                                    ' The income amounts further down are stored as text, exactly
                                    ' as given.
                                    Case "PeakBalanceOrInvestment"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 4).Value = Val(nForeignAssetAcc.InnerText)

                                    ' Any value other than "Y", including an empty element, shows
                                    ' as "No" here. The trust and other-income grids differ: they
                                    ' leave the cell alone unless the value is "Y" or "N".
                                    Case "IncAccuredTaxFlag"
                                        If nForeignAssetAcc.InnerText = "Y" Then
                                            sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 5).Text = "Yes"
                                        Else
                                            sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 5).Text = "No"
                                        End If

                                    Case "IncAccuredInAcc"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 6).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedAmt"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 7).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedSch"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 8).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAE_Sheet1.Cells(intRow_DetailsOfAccntsHvngSigningAuth, 9).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            intRow_DetailsOfAccntsHvngSigningAuth += 1
                        End If
                    ' Trust records go to sprITR2SchFAF_Sheet1, the widest of the seven grids.
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If nDetailsFA.HasChildNodes Then

                            If intRow_DetailsOfTrustOutIndiaTrustee >= sprITR2SchFAF_Sheet1.RowCount Then
                                sprITR2SchFAF_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 0).Text = nForeignAssetAcc.InnerText

                                    Case "CountryCode"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 1).Text = nForeignAssetAcc.InnerText

                                    ' ZipCode is at column 16, one past the last income column.
                                    Case "ZipCode"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 16).Text = nForeignAssetAcc.InnerText

                                    Case "NameOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 2).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 3).Text = nForeignAssetAcc.InnerText

                                    Case "NameOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 4).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 5).Text = nForeignAssetAcc.InnerText

                                    Case "NameOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 6).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 7).Text = nForeignAssetAcc.InnerText

                                    Case "NameOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 8).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 9).Text = nForeignAssetAcc.InnerText

                                    ' Unlike the other date fields, DateHeld here is copied as raw
                                    ' text, with no IsDate check and no dd/MM/yyyy reformatting,
                                    ' so it shows in the document's own format.
                                    Case "DateHeld"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 10).Text = nForeignAssetAcc.InnerText

                                    ' Only "Y" and "N" are mapped. Any other value leaves column
                                    ' 11 as it was.
                                    Case "IncDrvTaxFlag"
                                        If nForeignAssetAcc.InnerText = "Y" Then
                                            sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 11).Text = "Yes"
                                        ElseIf nForeignAssetAcc.InnerText = "N" Then
                                            sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 11).Text = "No"
                                        End If

                                    ' Income and offered amounts in this grid are kept as text,
                                    ' not parsed with Val.
                                    Case "IncDrvFromTrust"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 12).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedAmt"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 13).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedSch"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 14).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAF_Sheet1.Cells(intRow_DetailsOfTrustOutIndiaTrustee, 15).Text = nForeignAssetAcc.InnerText


                                End Select
                            Next
                            intRow_DetailsOfTrustOutIndiaTrustee += 1
                        End If
                    ' Records of other income from outside India go to sprITR2SchFAG_Sheet1, with
                    ' ZipCode at column 10.
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If nDetailsFA.HasChildNodes Then

                            If intRow_DetailsOfOthSourcesIncOutsideIndia >= sprITR2SchFAG_Sheet1.RowCount Then
                                sprITR2SchFAG_Sheet1.RowCount += 1
                            End If

                            For indexEliABC As Integer = 0 To nDetailsFA.ChildNodes.Count - 1

                                nForeignAssetAcc = nDetailsFA.ChildNodes(indexEliABC)
                                If nForeignAssetAcc Is Nothing Then
                                    Continue For
                                End If

                                Select Case nForeignAssetAcc.Name.Replace(strVar, "")

                                    Case "CountryName"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 0).Text = nForeignAssetAcc.InnerText

                                    Case "CountryCode"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 1).Text = nForeignAssetAcc.InnerText

                                    Case "ZipCode"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 10).Text = nForeignAssetAcc.InnerText

                                    Case "NameOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 2).Text = nForeignAssetAcc.InnerText

                                    Case "AddressOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 3).Text = nForeignAssetAcc.InnerText

                                    ' IncDerived is written as text, so unlike the amounts in the
                                    ' bank and asset grids it is not passed through Val.
                                    Case "IncDerived"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 4).Text = nForeignAssetAcc.InnerText

                                    Case "NatureOfInc"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 5).Text = nForeignAssetAcc.InnerText

                                    ' Same Y/N mapping as the trust grid. Any other value leaves
                                    ' column 6 unchanged.
                                    Case "IncDrvTaxFlag"
                                        If nForeignAssetAcc.InnerText = "Y" Then
                                            sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 6).Text = "Yes"
                                        ElseIf nForeignAssetAcc.InnerText = "N" Then
                                            sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 6).Text = "No"
                                        End If

                                    Case "IncOfferedAmt"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 7).Text = nForeignAssetAcc.InnerText

                                    Case "IncOfferedSch"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 8).Text = nForeignAssetAcc.InnerText


                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAG_Sheet1.Cells(intRow_DetailsOfOthSourcesIncOutsideIndia, 9).Text = nForeignAssetAcc.InnerText

                                End Select
                            Next
                            ' After the last record, each counter equals the number of non-empty
                            ' records of its kind. Rows at or beyond that index in a grid are not
                            ' touched by this method.
                            intRow_DetailsOfOthSourcesIncOutsideIndia += 1
                        End If

                End Select
            Next

        End If
    End Sub
#End Region

End Class
