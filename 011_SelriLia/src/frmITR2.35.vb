' Copies the detail records found under one root element of an XML document into seven grid sheets
' on the form, one sheet per kind of record. A single routine walks the root's children and routes
' each child by its element name to a matching sheet, with the namespace prefix removed. Each
' record's fields go into fixed column positions. One row counter per sheet gives the row being
' filled, and the sheet grows by a row when the counter reaches its current row count. Coded
' values such as ownership codes and Y/N flags are turned into display labels. Dates are
' reformatted, and most amounts are parsed to numbers.
Imports System.Data.SqlClient
Imports CrystalDecisions.CrystalReports.Engine
Imports CrystalDecisions.Shared
Imports System.Math
Imports System.Xml
Imports System.Xml.XPath

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Finds the first element anywhere in XmlDoc whose name is strVar followed by RootNodeName,
    ''' using nsmgr to resolve any prefix. Each child of that element whose name, minus strVar, is
    ''' one of the seven section names becomes one grid row. Each field inside that child becomes
    ''' one cell. Other children are ignored. XmlDoc and nsmgr are passed ByRef but never reassigned
    ''' here.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that raises an error is skipped and execution carries on with the next
        ' one. This happens, for example, when CDate cannot parse a date or a cell index is out of
        ' range. One bad field therefore leaves its cell as it was instead of aborting the whole
        ' import.
        On Error Resume Next
        ' The "//" axis searches the whole document. strVar is joined directly to RootNodeName, so
        ' it must carry its own separator. For example, strVar "x:" with RootNodeName "Root" gives
        ' "//x:Root", and "x" must be registered in nsmgr.
        Dim xmlnl As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the root element is absent, the method returns before touching any sheet, so all
        ' grids keep their current content.
        If xmlnl Is Nothing Then Exit Sub
        Dim xmlndchild As XmlNode
        ' These hold the next row index for each sheet, one counter per section. Starting at 0
        ' means an import overwrites rows from the top. Rows below the last imported record keep
        ' whatever they held before.
        Dim intschfaa, intschfab, intschfac, intschfad, intschfae, intschfaf, intschfag As Integer
        intschfaa = 0
        intschfab = 0
        intschfac = 0
        intschfad = 0
        intschfae = 0
        intschfaf = 0
        intschfag = 0
        ' A scratch string reused by every code-to-label mapping below. It is reassigned before
        ' each use, so no value carries over between fields.
        Dim str1 As String = ""
        If xmlnl.HasChildNodes Then
            ' ChildNodes includes text and comment nodes as well as elements. Those nodes simply
            ' match no case and are skipped.
            For i As Integer = 0 To xmlnl.ChildNodes.Count - 1
                xmlndchild = xmlnl.ChildNodes.Item(i)
                If xmlndchild Is Nothing Then Continue For
                ' String.Replace removes every occurrence of strVar in the name, not only a
                ' leading one. For example, "x:DetailsForiegnBank" with strVar "x:" becomes
                ' "DetailsForiegnBank", which is then compared exactly and case-sensitively.
                Select Case xmlndchild.Name.Replace(strVar, "")
                    Case "DetailsForiegnBank"
                        ' An empty record element produces no row and does not advance the
                        ' counter, so the next record reuses the same row index.
                        If xmlndchild.HasChildNodes Then
                            ' The sheet grows by at most one row per record, which is enough
                            ' because the counter advances by exactly one per record. For example,
                            ' a sheet with 2 rows that receives a third bank record has counter 2
                            ' >= 2, so RowCount becomes 3 before row index 2 is written.
                            If intschfaa >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                            ' Fields are matched by name, so their order in the XML does not
                            ' matter. A missing field leaves its cell unchanged. A field that
                            ' appears twice overwrites the cell with its last occurrence.
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 1).Text = xmlnode.InnerText
                                    Case "Bankname"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 2).Text = xmlnode.InnerText
                                    Case "AddressOfBank"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 3).Text = xmlnode.InnerText
                                    Case "NameAsInAccount"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 4).Text = xmlnode.InnerText
                                    Case "OwnerStatus"
                                        ' The ownership code is mapped to a label. OWNER gives
                                        ' "Owner", BENEFICIAL_OWNER gives "Beneficial owner" and
                                        ' BENFICIARY gives "Beneficiary". Any other text,
                                        ' including an empty string, is written to the cell
                                        ' unchanged.
                                        str1 = xmlnode.InnerText
                                        If str1 = "OWNER" Then
                                            str1 = "Owner"
                                        Else
                                            If str1 = "BENEFICIAL_OWNER" Then
                                                str1 = "Beneficial owner"
                                            Else
                                                If str1 = "BENFICIARY" Then
                                                    str1 = "Beneficiary"
                                                End If
                                            End If
                                        End If
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 5).Text = str1
                                    Case "ForeignAccountNumber"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 6).Text = xmlnode.InnerText
                                    Case "AccOpenDate"
                                        ' CDate parses the text using the current culture's rules,
                                        ' and Format rewrites it as day/month/year. For example,
                                        ' "2014-05-20" becomes "20/05/2014". If parsing fails, the
                                        ' error handler skips the assignment and the cell keeps
                                        ' its old content.
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 7).Text = Format(CDate(xmlnode.InnerText), "dd/MM/yyyy")
                                    Case "PeakBalanceDuringYear"
                                        ' Val reads the leading numeric part of the text using a
                                        ' period as the decimal separator, whatever the culture.
                                        ' For example, "1500.50" gives 1500.5, "12abc" gives 12,
                                        ' and an empty string gives 0. The cell therefore receives
                                        ' a number, not text.
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 8).Value = Val(xmlnode.InnerText)
                                    Case "IntrstAccured"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 9).Value = Val(xmlnode.InnerText)
                                    Case "IntrstTaxAmt"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 10).Value = Val(xmlnode.InnerText)
                                    Case "IntrstTaxSch"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 11).Text = xmlnode.InnerText
                                    Case "IntrstTaxSchNo"
                                        sprSchITR2FAA_Sheet1.Cells(intschfaa, 12).Text = xmlnode.InnerText
                                End Select
                            Next
                            ' The row counter advances once per record, only after all of its
                            ' fields have been written.
                            intschfaa += 1
                        End If
                    Case "DetailsFinancialInterest"
                        If xmlndchild.HasChildNodes Then
                            ' Financial-interest records follow the same grow-then-fill pattern
                            ' into their own sheet, with their own counter.
                            If intschfab >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 1).Text = xmlnode.InnerText
                                    Case "NatureOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 2).Text = xmlnode.InnerText
                                    Case "NameOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 3).Text = xmlnode.InnerText
                                    Case "AddressOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 4).Text = xmlnode.InnerText
                                    Case "NatureOfInt"
                                        ' This mapping recognizes DIRECT, BENEFICIAL_OWNER and
                                        ' BENIFICIARY. The last two produce labels spelled exactly
                                        ' as in the strings here. Unmatched codes pass through as
                                        ' they are.
                                        str1 = xmlnode.InnerText
                                        If str1 = "DIRECT" Then
                                            str1 = "Direct"
                                        Else
                                            If str1 = "BENEFICIAL_OWNER" Then
                                                str1 = "Benificial owner"
                                            Else
                                                If str1 = "BENIFICIARY" Then
                                                    str1 = "Benificiary"
                                                End If
                                            End If
                                        End If
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 5).Text = str1
                                    Case "DateHeld"
                                        ' As in the bank section, the date is reformatted to
                                        ' dd/MM/yyyy. An unparseable value leaves the cell
                                        ' unchanged.
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 6).Text = Format(CDate(xmlnode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        ' Investment and income amounts go through Val, so they
                                        ' are stored as numbers. The income nature and schedule
                                        ' fields stay as text.
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 7).Value = Val(xmlnode.InnerText)
                                    Case "IncFromInt"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 8).Value = Val(xmlnode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 9).Text = xmlnode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 10).Value = Val(xmlnode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 11).Text = xmlnode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAB_Sheet1.Cells(intschfab, 12).Text = xmlnode.InnerText
                                End Select
                            Next
                            intschfab += 1
                        End If
                    Case "DetailsImmovableProperty"
                        If xmlndchild.HasChildNodes Then
                            ' Immovable-property records fill their own sheet. There is no
                            ' entity-name column here, so ownership sits in column 3 and the
                            ' remaining fields shift left compared with the financial-interest
                            ' layout.
                            If intschfac >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 1).Text = xmlnode.InnerText
                                    Case "AddressOfProperty"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 2).Text = xmlnode.InnerText
                                    Case "Ownership"
                                        ' This mapping handles four codes: OWNER, DIRECT,
                                        ' BENEFICIAL_OWNER and BENIFICIARY. Each is checked in
                                        ' turn, and the first match wins. Anything else is copied
                                        ' through unchanged.
                                        str1 = xmlnode.InnerText
                                        If str1 = "OWNER" Then
                                            str1 = "Owner"
                                        Else
                                            If str1 = "DIRECT" Then
                                                str1 = "Direct"
                                            Else
                                                If str1 = "BENEFICIAL_OWNER" Then
                                                    str1 = "Benificial owner"
                                                Else
                                                    If str1 = "BENIFICIARY" Then
                                                        str1 = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                        End If
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 3).Text = str1
                                    Case "DateOfAcq"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 4).Text = Format(CDate(xmlnode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 5).Value = Val(xmlnode.InnerText)
                                    Case "IncDrvProperty"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 6).Value = Val(xmlnode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 7).Text = xmlnode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 8).Value = Val(xmlnode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 9).Text = xmlnode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAC_Sheet1.Cells(intschfac, 10).Text = xmlnode.InnerText
                                End Select
                            Next
                            intschfac += 1
                        End If
                    Case "DetailsOthAssets"
                        If xmlndchild.HasChildNodes Then
                            ' Other-asset records use the same column layout as property records.
                            ' The only differences are NatureOfAsset in column 2 and IncDrvAsset
                            ' in column 6.
                            If intschfad >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 1).Text = xmlnode.InnerText
                                    Case "NatureOfAsset"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 2).Text = xmlnode.InnerText
                                    Case "Ownership"
                                        ' The same four-code ownership mapping as the property
                                        ' section is used, with identical labels, and written to
                                        ' column 3.
                                        str1 = xmlnode.InnerText
                                        If str1 = "OWNER" Then
                                            str1 = "Owner"
                                        Else
                                            If str1 = "DIRECT" Then
                                                str1 = "Direct"
                                            Else
                                                If str1 = "BENEFICIAL_OWNER" Then
                                                    str1 = "Benificial owner"
                                                Else
                                                    If str1 = "BENIFICIARY" Then
                                                        str1 = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                        End If
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 3).Text = str1
                                    Case "DateOfAcq"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 4).Text = Format(CDate(xmlnode.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 5).Value = Val(xmlnode.InnerText)
                                    Case "IncDrvAsset"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 6).Value = Val(xmlnode.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 7).Text = xmlnode.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 8).Value = Val(xmlnode.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 9).Text = xmlnode.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAD_Sheet1.Cells(intschfad, 10).Text = xmlnode.InnerText
                                End Select
                            Next
                            intschfad += 1
                        End If
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If xmlndchild.HasChildNodes Then
                            ' Records for accounts with signing authority have no country columns,
                            ' so the institution name starts at column 0.
                            If intschfae >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "NameOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 0).Text = xmlnode.InnerText
                                    Case "AddressOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 1).Text = xmlnode.InnerText
                                    Case "NameMentionedInAccnt"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 2).Text = xmlnode.InnerText
                                    Case "InstitutionAccountNumber"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 3).Text = xmlnode.InnerText
                                    Case "PeakBalanceOrInvestment"
                                        ' Only the peak balance in this section is parsed with
                                        ' Val. The later amount fields in this section are kept as
                                        ' text.
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 4).Value = Val(xmlnode.InnerText)
                                    Case "IncAccuredTaxFlag"
                                        ' Any value other than exactly "Y", including an empty
                                        ' string or lowercase "y", is shown as "No".
                                        If xmlnode.InnerText = "Y" Then
                                            sprITR2SchFAE_Sheet1.Cells(intschfae, 5).Text = "Yes"
                                        Else
                                            sprITR2SchFAE_Sheet1.Cells(intschfae, 5).Text = "No"
                                        End If
                                    Case "IncAccuredInAcc"
                                        ' These income fields are copied as raw text, not through
                                        ' Val. The cell shows exactly what the XML holds and
                                        ' receives no numeric conversion.
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 6).Text = xmlnode.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 7).Text = xmlnode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 8).Text = xmlnode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAE_Sheet1.Cells(intschfae, 9).Text = xmlnode.InnerText
                                End Select
                            Next
                            intschfae += 1
                        End If
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If xmlndchild.HasChildNodes Then
                            ' Trust records fill the widest sheet, with sixteen columns from 0 to
                            ' 15. Names and addresses of trustees, settlor and beneficiaries are
                            ' each copied as text.
                            If intschfaf >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 1).Text = xmlnode.InnerText
                                    Case "NameOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 2).Text = xmlnode.InnerText
                                    Case "AddressOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 3).Text = xmlnode.InnerText
                                    Case "NameOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 4).Text = xmlnode.InnerText
                                    Case "AddressOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 5).Text = xmlnode.InnerText
                                    Case "NameOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 6).Text = xmlnode.InnerText
                                    Case "AddressOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 7).Text = xmlnode.InnerText
                                    Case "NameOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 8).Text = xmlnode.InnerText
                                    Case "AddressOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 9).Text = xmlnode.InnerText
                                    Case "DateHeld"
                                        ' DateHeld in this section is copied as raw text and not
                                        ' passed through CDate/Format. The cell therefore shows
                                        ' the XML date string as it is.
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 10).Text = xmlnode.InnerText
                                    Case "IncDrvTaxFlag"
                                        ' Only "Y" and "N" are mapped, to "Yes" and "No". Any
                                        ' other value leaves the cell unchanged, unlike the
                                        ' signing-authority flag above, which falls back to "No".
                                        If xmlnode.InnerText = "Y" Then
                                            sprITR2SchFAF_Sheet1.Cells(intschfaf, 11).Text = "Yes"
                                        Else
                                            If xmlnode.InnerText = "N" Then
                                                sprITR2SchFAF_Sheet1.Cells(intschfaf, 11).Text = "No"
                                            End If
                                        End If
                                    Case "IncDrvFromTrust"
                                        ' The derived-income amount and the offered-income fields
                                        ' are stored as text, so no Val conversion applies.
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 12).Text = xmlnode.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 13).Text = xmlnode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 14).Text = xmlnode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAF_Sheet1.Cells(intschfaf, 15).Text = xmlnode.InnerText
                                End Select
                            Next
                            intschfaf += 1
                        End If
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If xmlndchild.HasChildNodes Then
                            ' Records of other income from outside India fill the last sheet,
                            ' using the same grow-then-fill pattern and their own counter.
                            If intschfag >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                            For j As Integer = 0 To xmlndchild.ChildNodes.Count - 1
                                Dim xmlnode As XmlNode = xmlndchild.ChildNodes(j)
                                If xmlnode Is Nothing Then Continue For
                                Select Case xmlnode.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 0).Text = xmlnode.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 1).Text = xmlnode.InnerText
                                    Case "NameOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 2).Text = xmlnode.InnerText
                                    Case "AddressOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 3).Text = xmlnode.InnerText
                                    Case "IncDerived"
                                        ' The derived-income amount is copied as text rather than
                                        ' parsed, matching the other income fields in this
                                        ' section.
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 4).Text = xmlnode.InnerText
                                    Case "NatureOfInc"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 5).Text = xmlnode.InnerText
                                    Case "IncDrvTaxFlag"
                                        ' This uses the same Y/N handling as the trust section. An
                                        ' unrecognized flag value leaves column 6 untouched.
                                        If xmlnode.InnerText = "Y" Then
                                            sprITR2SchFAG_Sheet1.Cells(intschfag, 6).Text = "Yes"
                                        Else
                                            If xmlnode.InnerText = "N" Then
                                                sprITR2SchFAG_Sheet1.Cells(intschfag, 6).Text = "No"
                                            End If
                                        End If
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 7).Text = xmlnode.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 8).Text = xmlnode.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAG_Sheet1.Cells(intschfag, 9).Text = xmlnode.InnerText
                                End Select
                            Next
                            ' The counter advances after the record's fields are written, so the
                            ' next income record fills the following row.
                            intschfag += 1
                        End If
                End Select
            Next
        End If
    End Sub

End Class
