' Loads one foreign-asset schedule from an XML return document into seven spreadsheet grids on the
' form, one grid per kind of detail record. The single routine finds the schedule element and
' walks its direct children. It picks the target grid by each child's element name and writes the
' grandchildren's text into fixed columns of the next row for that grid. Each grid has its own row
' counter, so records of different kinds can be interleaved in the XML without affecting one
' another. Errors are suppressed for the whole routine, so malformed values leave cells unchanged
' rather than aborting the import.
Imports System.Xml
Imports GalreRen.TPSpreadCtrl
Imports System.Runtime.InteropServices.Marshal
Partial Public Class frmITR7
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the grids from the element whose name is strVar followed by RootNodeName. strVar is
    ''' used both to build the XPath query and to strip names before matching, so it must be the
    ''' same prefix the document's element names carry. nsmgr must resolve any namespace prefix
    ''' contained in strVar. XmlDoc and nsmgr are only read, even though they are passed ByRef.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        Dim n As XmlNode, p As XmlNode
        ' count1 to count7 hold the next row index for the FAA, FAB, FAC, FAD, FAE, FAF and FAG
        ' grids respectively. Each advances only when a record of its own kind is written.
        Dim i, count1, count2, count3, count4, count5, count6, count7 As Integer
        Dim strType As String
        ' Every runtime error, such as CDate failing on a bad date, skips just the failing
        ' statement and carries on. That cell keeps whatever it held before, and the rest of the
        ' record is still imported.
        On Error Resume Next
        ' "//" searches the whole document and SelectSingleNode returns only the first match. For
        ' example, strVar "x:" with RootNodeName "ScheduleFA" queries "//x:ScheduleFA", and nsmgr
        ' resolves the prefix x.
        n = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent, no grid is touched and earlier contents stay as they were.
        If n Is Nothing Then Exit Sub
        If n.HasChildNodes = True Then
            Dim p1 As XmlNode
            ' Counters restart at zero on every call, so an import writes over existing rows from
            ' the top instead of appending below them. Rows beyond the imported count are not
            ' cleared.
            count1 = 0
            count2 = 0
            count3 = 0
            count4 = 0
            count5 = 0
            count6 = 0
            count7 = 0

            ' strType is a scratch value shared by all the status and ownership translations
            ' below. Each use overwrites it before reading it.
            strType = ""
            ' Only the direct children of the schedule element are examined. Deeper nesting is
            ' reached solely through the inner loops.
            For i = 0 To n.ChildNodes.Count - 1
                p1 = n.ChildNodes(i)
                If Not p1 Is Nothing Then
                    ' Replace removes every occurrence of strVar from the name, not just a leading
                    ' one. For example, "x:DetailsOthAssets" becomes "DetailsOthAssets". Names
                    ' that match no Case are ignored without consuming a row.
                    Select Case p1.Name.Replace(strVar, "")
                        ' A foreign bank account record goes into the FAA grid. Its 15 columns (0
                        ' to 14) are filled by child element name, not by position.
                        Case "DetailsForiegnBank"
                            ' An empty record element is skipped entirely, so it neither adds a
                            ' row nor advances count1.
                            If p1.HasChildNodes = True Then
                                ' The grid grows by exactly one row only when the counter has
                                ' reached its current size; otherwise an existing row is reused.
                                ' With 3 rows and 5 records, rows 0 to 2 are overwritten, then
                                ' RowCount becomes 4 and 5.
                                If count1 >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                ' Child order in the XML does not matter. If a child name repeats
                                ' within one record, the later value wins. Unknown children are
                                ' ignored.
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            ' ZipCode and IBANSWIFTCode sit at the far right
                                            ' (columns 13 and 14) instead of next to the other
                                            ' address and account fields.
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 1).Text = p.InnerText
                                            Case "ZipCode"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 13).Text = p.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 2).Text = p.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 3).Text = p.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 4).Text = p.InnerText
                                            ' Schema codes are turned into display text. Any value
                                            ' other than the three listed is copied unchanged into
                                            ' column 5.
                                            Case "OwnerStatus"
                                                strType = p.InnerText
                                                If strType = "OWNER" Then
                                                    strType = "Owner"
                                                ElseIf strType = "BENEFICIAL_OWNER" Then
                                                    strType = "Benificial owner"
                                                ElseIf strType = "BENIFICIARY" Then
                                                    strType = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(count1, 5).Text = strType
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 6).Text = p.InnerText
                                            Case "IBANSWIFTCode"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 14).Text = p.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the XML text and Format rewrites it
                                                ' day first. For example, "2020-04-01" is stored as
                                                ' "01/04/2020". Unparseable text raises an error,
                                                ' which is skipped, leaving the cell as it was.
                                                sprSchITR2FAA_Sheet1.Cells(count1, 7).Text = Format(CDate(p.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads only the leading numeric part and stores
                                                ' a number rather than text. For example, "1500.75"
                                                ' gives 1500.75, "12abc" gives 12, and non-numeric
                                                ' text gives 0.
                                                sprSchITR2FAA_Sheet1.Cells(count1, 8).Value = Val(p.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 9).Value = Val(p.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 10).Value = Val(p.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 11).Text = p.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(count1, 12).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' The counter advances once per non-empty record even when none of
                                ' its children matched. Such a record still occupies a row.
                                count1 += 1
                            End If
                        ' Financial interest records fill the FAB grid, using count2 and the same
                        ' row-growth rule as the FAA grid.
                        Case "DetailsFinancialInterest"
                            If p1.HasChildNodes = True Then
                                ' Same grow-by-one check as the FAA grid, applied to the FAB
                                ' grid's own counter.
                                If count2 >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 1).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 13).Text = p.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 2).Text = p.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 3).Text = p.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 4).Text = p.InnerText
                                            ' Unlike the ownership fields, this translation
                                            ' recognises "DIRECT" instead of "OWNER". Unrecognised
                                            ' codes pass through unchanged.
                                            Case "NatureOfInt"
                                                strType = p.InnerText
                                                If strType = "DIRECT" Then
                                                    strType = "Direct"
                                                ElseIf strType = "BENEFICIAL_OWNER" Then
                                                    strType = "Benificial owner"
                                                ElseIf strType = "BENIFICIARY" Then
                                                    strType = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(count2, 5).Text = strType
                                            Case "DateHeld"
                                                ' DateHeld is reformatted to dd/MM/yyyy here, while
                                                ' the trust grid below copies its own DateHeld text
                                                ' as is.
                                                sprITR2SchFAB_Sheet1.Cells(count2, 6).Text = Format(CDate(p.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' All money columns in this grid are stored as
                                                ' numbers via Val, so blank or non-numeric text
                                                ' becomes 0.
                                                sprITR2SchFAB_Sheet1.Cells(count2, 7).Value = Val(p.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 8).Value = Val(p.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 9).Text = p.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 10).Value = Val(p.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 11).Text = p.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(count2, 12).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAB row only after the whole record has been
                                ' written.
                                count2 += 1
                            End If
                        ' Immovable property records fill the FAC grid with 12 columns (0 to 11).
                        ' ZipCode is placed last, in column 11.
                        Case "DetailsImmovableProperty"
                            If p1.HasChildNodes = True Then
                                If count3 >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 1).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 11).Text = p.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 2).Text = p.InnerText
                                            ' Uses the same three-code ownership translation as
                                            ' the bank account status above.
                                            Case "Ownership"
                                                strType = p.InnerText
                                                If strType = "OWNER" Then
                                                    strType = "Owner"
                                                ElseIf strType = "BENEFICIAL_OWNER" Then
                                                    strType = "Benificial owner"
                                                ElseIf strType = "BENIFICIARY" Then
                                                    strType = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(count3, 3).Text = strType
                                            Case "DateOfAcq"
                                                ' Same date conversion as above. A date CDate cannot
                                                ' parse leaves column 4 unchanged.
                                                sprITR2SchFAC_Sheet1.Cells(count3, 4).Text = Format(CDate(p.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 5).Value = Val(p.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 6).Value = Val(p.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 7).Text = p.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 8).Value = Val(p.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 9).Text = p.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(count3, 10).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAC row.
                                count3 += 1
                            End If
                        ' Other asset records fill the FAD grid. Its layout mirrors the FAC grid
                        ' except that NatureOfAsset takes column 2 and IncDrvAsset supplies the
                        ' income column.
                        Case "DetailsOthAssets"
                            If p1.HasChildNodes = True Then
                                If count4 >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 1).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 11).Text = p.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 2).Text = p.InnerText
                                            ' Same ownership translation. An empty element yields
                                            ' an empty string, which is written as is.
                                            Case "Ownership"
                                                strType = p.InnerText
                                                If strType = "OWNER" Then
                                                    strType = "Owner"
                                                ElseIf strType = "BENEFICIAL_OWNER" Then
                                                    strType = "Benificial owner"
                                                ElseIf strType = "BENIFICIARY" Then
                                                    strType = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(count4, 3).Text = strType
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 4).Text = Format(CDate(p.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' The investment and income columns are numeric via
                                                ' Val, like the FAC grid.
                                                sprITR2SchFAD_Sheet1.Cells(count4, 5).Value = Val(p.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 6).Value = Val(p.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 7).Text = p.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 8).Value = Val(p.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 9).Text = p.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(count4, 10).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAD row.
                                count4 += 1
                            End If
                        ' Records of accounts with signing authority fill the FAE grid. Here the
                        ' institution name and address come first, and the country fields are
                        ' moved to columns 10 to 12.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If p1.HasChildNodes = True Then
                                If count5 >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 0).Text = p.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 1).Text = p.InnerText
                                            Case "CountryName"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 10).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 11).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 12).Text = p.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 2).Text = p.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 3).Text = p.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                ' Only the peak balance is converted with Val in
                                                ' this grid. The other amounts below are copied as
                                                ' text.
                                                sprITR2SchFAE_Sheet1.Cells(count5, 4).Value = Val(p.InnerText)
                                            ' Any value other than exactly "Y", including an empty
                                            ' element, is shown as "No".
                                            Case "IncAccuredTaxFlag"
                                                If p.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(count5, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(count5, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                ' These amount and schedule fields are stored as raw
                                                ' text, so no numeric conversion or zero default
                                                ' applies to them.
                                                sprITR2SchFAE_Sheet1.Cells(count5, 6).Text = p.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 7).Text = p.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 8).Text = p.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(count5, 9).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAE row.
                                count5 += 1
                            End If
                        ' Trust records fill the FAF grid, which is the widest at 17 columns (0 to
                        ' 16). ZipCode is placed last, in column 16.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If p1.HasChildNodes = True Then
                                If count6 >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 1).Text = p.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 2).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 16).Text = p.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 3).Text = p.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 4).Text = p.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 5).Text = p.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 6).Text = p.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 7).Text = p.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 8).Text = p.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 9).Text = p.InnerText
                                            ' The date text is copied without CDate or
                                            ' reformatting, so it appears exactly as written in
                                            ' the XML.
                                            Case "DateHeld"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 10).Text = p.InnerText
                                            ' Only "Y" and "N" are translated. Any other value
                                            ' leaves column 11 untouched, so it may still hold
                                            ' text from a previous import because rows are reused.
                                            Case "IncDrvTaxFlag"
                                                If p.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(count6, 11).Text = "Yes"
                                                ElseIf p.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(count6, 11).Text = "No"
                                                End If
                                            Case "IncDrvFromTrust"
                                                ' Income and offered amounts in this grid are stored
                                                ' as text, not converted with Val.
                                                sprITR2SchFAF_Sheet1.Cells(count6, 12).Text = p.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 13).Text = p.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 14).Text = p.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(count6, 15).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAF row.
                                count6 += 1
                            End If
                        ' Records of other income from outside India fill the FAG grid, with 11
                        ' columns (0 to 10). ZipCode is placed last, in column 10.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If p1.HasChildNodes = True Then
                                If count7 >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                For j = 0 To p1.ChildNodes.Count - 1
                                    p = p1.ChildNodes(j)
                                    If Not p Is Nothing Then
                                        Select Case p.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 0).Text = p.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 1).Text = p.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 10).Text = p.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 2).Text = p.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 3).Text = p.InnerText
                                            Case "IncDerived"
                                                ' The derived income amount is stored as text here,
                                                ' unlike the numeric income columns in the FAB to
                                                ' FAD grids.
                                                sprITR2SchFAG_Sheet1.Cells(count7, 4).Text = p.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 5).Text = p.InnerText
                                            ' As in the trust grid, only "Y" and "N" change column
                                            ' 6, and any other value leaves the cell as it was.
                                            Case "IncDrvTaxFlag"
                                                If p.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(count7, 6).Text = "Yes"
                                                ElseIf p.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(count7, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 7).Text = p.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 8).Text = p.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(count7, 9).Text = p.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next FAG row. This counter is independent of the
                                ' other six, so interleaved record kinds each fill their own grid
                                ' from row 0.
                                count7 += 1
                            End If
                    End Select
                End If
            Next

        End If


    End Sub

End Class
