' Copies one section of a parsed XML return into seven grid sheets on the frmITR3 form, one sheet
' for each kind of record element. ImportScheduleFA finds the section root through the supplied
' namespace manager and walks its direct children. It routes each record to a sheet by its tag
' name once the prefix is stripped. Inside a record, each child element is matched by name to a
' fixed column, so element order within a record does not matter. Seven independent row counters
' track the next free row of each sheet, which is grown by one row when a record would land past
' its end. On Error Resume Next keeps the import going field by field when a conversion fails.
Imports GalreRenAccess
Imports System.Xml
Imports System.Resources
Imports Chilkat
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Pkcs
Imports System.Security.Cryptography
Imports System.Web.UI
Imports System.Web.UI.WebControls
Imports System.Drawing.Printing

Imports MySql.Data.MySqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Environment
Imports DITUtility.DITCrypto

Partial Public Class frmITR3
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller passes the loaded document, the prefix string, the local name of the section root
    ''' and a namespace manager. The prefix is used both in the XPath query and to strip tag names,
    ''' so the manager must resolve it or nothing is found. Cells that a record does not name keep
    ''' whatever they held before, because nothing here clears or shrinks the sheets first, and
    ''' extra rows beyond the imported records also keep their old content.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With this in force, a statement that raises an error is skipped and execution continues
        ' with the next statement. For example, CDate fails on text that is not a date, so that
        ' one cell stays as it was while the rest of the record and later records still load.
        On Error Resume Next

        Dim rootFiling As XmlNode
        Dim root As XmlNode

        ' The "//" axis searches the whole document and SelectSingleNode returns only the first
        ' match. With prefix "x:" and root name "Sec", the query is "//x:Sec", and any later
        ' element with the same name is not read.
        rootFiling = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)

        ' A missing section leaves every grid exactly as it was.
        If rootFiling Is Nothing Then Exit Sub

        ' A root with no children is handled like a missing one, because the record loop below is
        ' never entered.
        If rootFiling.HasChildNodes Then
            Dim ChId As System.Xml.XmlNode
            Dim SroNo As Integer = 0
            ' Each counter holds the index of the next row to fill on its own sheet, AA through AG
            ' in section order. Records of different kinds can therefore be interleaved in the XML
            ' and still land in consecutive rows of their own sheets.
            Dim SroNoAA As Integer = 0
            Dim SroNoAB As Integer = 0
            Dim SroNoAC As Integer = 0
            Dim SroNoAD As Integer = 0
            Dim SroNoAE As Integer = 0
            Dim SroNoAF As Integer = 0
            Dim SroNoAG As Integer = 0
            ' Shared scratch text for the status and ownership codes of several sections. It is
            ' reassigned from the element text right before each use, so no value carries over
            ' from one record or section to the next.
            Dim strStatusOwner As String = ""
            For i As Integer = 0 To rootFiling.ChildNodes.Count - 1
                ChId = rootFiling.ChildNodes(i)

                If Not ChId Is Nothing Then
                    ' Replace removes every occurrence of the prefix in the tag, so
                    ' "x:DetailsForiegnBank" becomes "DetailsForiegnBank". Tags that match no
                    ' case, including text and comment nodes whose names start with "#", fall
                    ' through and are ignored without using a row.
                    Select Case ChId.Name.Replace(strVar, "")
                        ' Case labels are compared exactly and case-sensitively against the tag
                        ' text, so they must keep the spelling the XML uses, including "Foriegn".
                        Case "DetailsForiegnBank"
                            ' A record element with no children uses no row and does not advance
                            ' the counter. Any child at all, even a lone text node, counts as
                            ' content here.
                            If ChId.HasChildNodes Then
                                ' The sheet grows just in time. The counter starts at 0, so on a
                                ' one-row sheet the first record fills row 0 with no growth. The
                                ' second record finds 1 >= 1, raises RowCount to 2 and fills row
                                ' 1. Because the counter rises by exactly one per record, a single
                                ' added row is always enough.
                                If SroNoAA >= sprSchITR2FAA_Sheet1.RowCount Then
                                    sprSchITR2FAA_Sheet1.RowCount += 1
                                End If
                                ' Each child is placed by its name, so child order is irrelevant.
                                ' If the same element appears twice in one record, the later value
                                ' overwrites the earlier one in the cell.
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                ' Columns do not follow element order. Zip code goes
                                                ' to column 13 and the IBAN/SWIFT code to 14, after
                                                ' columns 0 to 12. This Select is the only place
                                                ' that ties element names to grid positions in this
                                                ' sheet.
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 13).Text = root.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 2).Text = root.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 3).Text = root.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 4).Text = root.InnerText
                                            Case "OwnerStatus"
                                                ' Three upper-case codes become display text exactly
                                                ' as written here, so "BENEFICIAL_OWNER" becomes
                                                ' "Benificial owner". Any other value, such as a
                                                ' lower-case code, is written to column 5 unchanged.
                                                strStatusOwner = root.InnerText
                                                If strStatusOwner = "OWNER" Then
                                                    strStatusOwner = "Owner"
                                                ElseIf strStatusOwner = "BENEFICIAL_OWNER" Then
                                                    strStatusOwner = "Benificial owner"
                                                ElseIf strStatusOwner = "BENIFICIARY" Then
                                                    strStatusOwner = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 5).Text = strStatusOwner

                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 6).Text = root.InnerText
                                            Case "IBANSWIFTCode"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 14).Text = root.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses with the current culture and Format
                                                ' writes the result day first, so year-month-day
                                                ' text comes out as day/month/year. If parsing
                                                ' fails, the error handler skips the whole
                                                ' assignment and the cell keeps its previous text.
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 7).Text = Format(CDate(root.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Amounts are stored as numbers through Value rather
                                                ' than Text. Val reads only the leading numeric
                                                ' characters: "1500.50" gives 1500.5, "1,500" stops
                                                ' at the comma and gives 1, and blank or non-numeric
                                                ' text gives 0.
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 8).Value = Val(root.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 9).Value = Val(root.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 10).Value = Val(root.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 11).Text = root.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(SroNoAA, 12).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' The counter advances only after a record that had children, so
                                ' the next record of this kind fills the following row.
                                SroNoAA = SroNoAA + 1
                            End If

                        ' Follows the same pattern as the bank section, using its own sheet and
                        ' counter. Zip code sits at column 13 here too, and the nature-of-interest
                        ' codes map "DIRECT" to "Direct" where the bank section maps "OWNER".
                        Case "DetailsFinancialInterest"
                            If ChId.HasChildNodes Then
                                ' Same just-in-time growth, driven by the financial-interest
                                ' counter alone.
                                If SroNoAB >= sprITR2SchFAB_Sheet1.RowCount Then
                                    sprITR2SchFAB_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 13).Text = root.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 2).Text = root.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 3).Text = root.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 4).Text = root.InnerText
                                            Case "NatureOfInt"
                                                ' Unmatched codes again pass through unchanged into
                                                ' column 5.
                                                strStatusOwner = root.InnerText
                                                If strStatusOwner = "DIRECT" Then
                                                    strStatusOwner = "Direct"
                                                ElseIf strStatusOwner = "BENEFICIAL_OWNER" Then
                                                    strStatusOwner = "Benificial owner"
                                                ElseIf strStatusOwner = "BENIFICIARY" Then
                                                    strStatusOwner = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 5).Text = strStatusOwner
                                            Case "DateHeld"
                                                ' The holding date goes through the same CDate and
                                                ' Format conversion, with the same skip-on-failure
                                                ' behavior.
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 6).Text = Format(CDate(root.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' Total investment, income and tax amount (columns
                                                ' 7, 8 and 10) go through Val. Nature of income and
                                                ' the schedule fields stay as raw text.
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 7).Value = Val(root.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 8).Value = Val(root.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 9).Text = root.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 10).Value = Val(root.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 11).Text = root.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(SroNoAB, 12).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' Next financial-interest record moves to the following row.
                                SroNoAB = SroNoAB + 1
                            End If

                        ' Immovable property records have zip code at column 11 and use the
                        ' element name "Ownership". They map the same three owner codes as the
                        ' bank section.
                        Case "DetailsImmovableProperty"
                            If ChId.HasChildNodes Then
                                If SroNoAC >= sprITR2SchFAC_Sheet1.RowCount Then
                                    sprITR2SchFAC_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 11).Text = root.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 2).Text = root.InnerText
                                            ' Ownership codes are translated here as in the bank
                                            ' section and written to column 3.
                                            Case "Ownership"
                                                strStatusOwner = root.InnerText
                                                If strStatusOwner = "OWNER" Then
                                                    strStatusOwner = "Owner"
                                                ElseIf strStatusOwner = "BENEFICIAL_OWNER" Then
                                                    strStatusOwner = "Benificial owner"
                                                ElseIf strStatusOwner = "BENIFICIARY" Then
                                                    strStatusOwner = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 3).Text = strStatusOwner

                                            ' Acquisition date uses the same day-first formatting,
                                            ' and an unparsable value leaves column 4 unchanged.
                                            Case "DateOfAcq"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 4).Text = Format(CDate(root.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' Investment, income from the property and tax
                                                ' amount (columns 5, 6 and 8) are numeric through
                                                ' Val, so non-numeric text becomes 0.
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 5).Value = Val(root.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 6).Value = Val(root.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 7).Text = root.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 8).Value = Val(root.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 9).Text = root.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(SroNoAC, 10).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' Next property record moves to the following row.
                                SroNoAC = SroNoAC + 1
                            End If

                        ' Other assets use the same column layout as immovable property. The
                        ' differences are that column 2 holds the nature of the asset and the
                        ' income element is named IncDrvAsset.
                        Case "DetailsOthAssets"
                            If ChId.HasChildNodes Then
                                If SroNoAD >= sprITR2SchFAD_Sheet1.RowCount Then
                                    sprITR2SchFAD_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 11).Text = root.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 2).Text = root.InnerText
                                            ' Same ownership-code translation, written to column
                                            ' 3.
                                            Case "Ownership"
                                                strStatusOwner = root.InnerText
                                                If strStatusOwner = "OWNER" Then
                                                    strStatusOwner = "Owner"
                                                ElseIf strStatusOwner = "BENEFICIAL_OWNER" Then
                                                    strStatusOwner = "Benificial owner"
                                                ElseIf strStatusOwner = "BENIFICIARY" Then
                                                    strStatusOwner = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 3).Text = strStatusOwner
                                            Case "DateOfAcq"
                                                ' Same day-first date conversion, written to column
                                                ' 4.
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 4).Text = Format(CDate(root.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 5).Value = Val(root.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 6).Value = Val(root.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 7).Text = root.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 8).Value = Val(root.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 9).Text = root.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(SroNoAD, 10).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' Next other-asset record moves to the following row.
                                SroNoAD = SroNoAD + 1
                            End If

                        ' For accounts with signing authority, institution name and address take
                        ' columns 0 and 1. Country name, code and zip move to columns 10 to 12,
                        ' unlike the other sheets, where country occupies columns 0 and 1.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If ChId.HasChildNodes Then
                                If SroNoAE >= sprITR2SchFAE_Sheet1.RowCount Then
                                    sprITR2SchFAE_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 0).Text = root.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 1).Text = root.InnerText
                                            Case "CountryName"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 10).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 11).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 12).Text = root.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 2).Text = root.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 3).Text = root.InnerText
                                            ' Only the peak balance is stored numerically in this
                                            ' sheet.
                                            Case "PeakBalanceOrInvestment"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 4).Value = Val(root.InnerText)
                                            ' Only an exact "Y" gives "Yes". Every other value,
                                            ' including "y" or blank text, gives "No", so column 5
                                            ' is always overwritten whenever this element is
                                            ' present.
                                            Case "IncAccuredTaxFlag"
                                                If root.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(SroNoAE, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(SroNoAE, 5).Text = "No"
                                                End If

                                            ' The accrued and offered amounts here are copied as
                                            ' raw Text with no Val conversion. Any separators or
                                            ' spacing in the XML therefore appear in the grid as
                                            ' they are.
                                            Case "IncAccuredInAcc"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 6).Text = root.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 7).Text = root.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 8).Text = root.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(SroNoAE, 9).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' Next signing-authority record moves to the following row.
                                SroNoAE = SroNoAE + 1
                            End If

                        ' Trust records fill the widest sheet, columns 0 to 16, with zip code last
                        ' at 16. The trust, other trustees, settlor and beneficiaries each have a
                        ' name column and an address column from 2 to 9.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If ChId.HasChildNodes Then
                                If SroNoAF >= sprITR2SchFAF_Sheet1.RowCount Then
                                    sprITR2SchFAF_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 16).Text = root.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 2).Text = root.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 3).Text = root.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 4).Text = root.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 5).Text = root.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 6).Text = root.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 7).Text = root.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 8).Text = root.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 9).Text = root.InnerText
                                            ' The holding date uses the same conversion as the
                                            ' other sections, written to column 10.
                                            Case "DateHeld"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 10).Text = Format(CDate(root.InnerText), "dd/MM/yyyy")
                                            ' Only "Y" and "N" are translated. Any other text
                                            ' leaves column 11 as it was, unlike the
                                            ' signing-authority flag, which writes "No" for
                                            ' anything but "Y".
                                            Case "IncDrvTaxFlag"
                                                If root.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(SroNoAF, 11).Text = "Yes"
                                                ElseIf root.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(SroNoAF, 11).Text = "No"
                                                End If

                                            ' Income derived and the offered amount are stored as
                                            ' raw text, like the signing-authority amounts.
                                            Case "IncDrvFromTrust"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 12).Text = root.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 13).Text = root.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 14).Text = root.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(SroNoAF, 15).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' Next trust record moves to the following row.
                                SroNoAF = SroNoAF + 1
                            End If

                        ' Records of income from other sources outside the country have zip code
                        ' at column 10. Their income and offered amounts are kept as text.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If ChId.HasChildNodes Then
                                If SroNoAG >= sprITR2SchFAG_Sheet1.RowCount Then
                                    sprITR2SchFAG_Sheet1.RowCount += 1
                                End If
                                For i1 As Integer = 0 To ChId.ChildNodes.Count - 1
                                    root = ChId.ChildNodes(i1)

                                    If Not root Is Nothing Then
                                        Select Case root.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 0).Text = root.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 1).Text = root.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 10).Text = root.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 2).Text = root.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 3).Text = root.InnerText
                                            ' The derived income amount is copied verbatim into
                                            ' column 4, without numeric conversion.
                                            Case "IncDerived"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 4).Text = root.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 5).Text = root.InnerText
                                            ' Same rule as the trust flag: only "Y" or "N" writes
                                            ' column 6, and other values leave it untouched.
                                            Case "IncDrvTaxFlag"
                                                If root.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(SroNoAG, 6).Text = "Yes"
                                                ElseIf root.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(SroNoAG, 6).Text = "No"
                                                End If

                                            ' Offered amount and schedule references go to columns
                                            ' 7 to 9 as raw text.
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 7).Text = root.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 8).Text = root.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(SroNoAG, 9).Text = root.InnerText
                                        End Select
                                    End If
                                Next i1
                                ' After the outer loop finishes, each sheet holds one row for
                                ' every matching record that had children, in the order the
                                ' records appear in the XML.
                                SroNoAG = SroNoAG + 1
                            End If

                    End Select
                End If
            Next i
        End If
    End Sub

End Class
