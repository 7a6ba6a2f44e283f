' Loads the foreign-asset schedule entries of an XML return into seven grid sheets on the form.
' ImportScheduleFA finds the schedule's root element by XPath and walks its direct children. It
' sends each child, by element name, to the sheet for that kind of entry and writes one grid row
' per entry. Inside an entry, each grandchild element is matched by name to a fixed column. Dates
' are reformatted, amounts converted to numbers and coded values turned into display words. Each
' sheet has its own row counter, so entries of different kinds may be interleaved in the XML
' without disturbing one another's rows.
Imports System.Data.OleDb
Imports System.Xml
Imports System.Security.Cryptography
Partial Public Class frmITR317
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' The caller supplies a loaded document, a namespace manager that can resolve whatever prefix
    ''' strVar carries, and the root element name. strVar is put in front of RootNodeName in the
    ''' XPath and is also stripped from every element name before matching. Rows are written from
    ''' index 0 on every call, and existing rows are overwritten rather than cleared. A sheet that
    ''' already held more rows than the XML has entries therefore keeps its extra old rows.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With On Error Resume Next, a runtime failure skips only the failing statement, such as
        ' CDate on a date string it cannot parse. That cell keeps its previous content and the
        ' import carries on with the next element instead of stopping.
        On Error Resume Next
        ' The leading // searches the whole document, so the first element with this prefixed name
        ' is used wherever it sits. nsmgr is what lets the prefix in the XPath resolve.
        Dim BaseNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing schedule is not treated as an error: nothing is written and the grids are left
        ' as they were.
        If BaseNode Is Nothing Then Return
        ' A root element with no children also writes nothing.
        If BaseNode.HasChildNodes Then
            Dim FirstLevelNode As XmlNode
            ' Each sheet has its own next-row index: i for the bank-account sheet, j for financial
            ' interests, k for immovable property, and rowD to rowG for the other four. Each
            ' starts at 0 and advances only after an entry with children has been written.
            Dim i As Integer = 0
            Dim j As Integer = 0
            Dim k As Integer = 0
            Dim rowD As Integer = 0
            Dim rowE As Integer = 0
            Dim rowF As Integer = 0
            Dim rowG As Integer = 0
            ' Scratch value shared by the ownership and nature-of-interest cases. It is reassigned
            ' from the element text before every use, so nothing carries over from one entry to
            ' the next.
            Dim RateApplicable As String = ""
            ' Only direct children of the root are visited, in document order. A child whose name
            ' matches no case, such as text, a comment or an unknown element, falls through the
            ' Select and is ignored.
            For m As Integer = 0 To BaseNode.ChildNodes.Count - 1
                FirstLevelNode = BaseNode.ChildNodes(m)
                If Not FirstLevelNode Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not just a leading
                    ' one. The remaining text must then equal a case label exactly, including
                    ' letter case, for the entry to be handled.
                    Select Case FirstLevelNode.Name.Replace(strVar, "")
                        ' Foreign bank accounts go to sprSchITR2FAA_Sheet1 at row i, filling
                        ' columns 0 to 14.
                        Case "DetailsForiegnBank"
                            If FirstLevelNode.HasChildNodes Then
                                ' The sheet grows by one row only when the counter has reached
                                ' RowCount. Example: a sheet with 1 row and three bank entries
                                ' writes row 0 as is, grows to 2 rows for i = 1 and to 3 rows for
                                ' i = 2. Existing rows are always reused first.
                                If i >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                ' Fields are matched by name, so their order inside the entry does
                                ' not matter. A repeated field overwrites the cell written by its
                                ' earlier occurrence, and a field that is absent leaves whatever
                                ' the cell already held.
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(i, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(i, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                ' ZipCode and IBANSWIFTCode sit in columns 13 and
                                                ' 14, after the tax columns, rather than next to the
                                                ' country columns.
                                                sprSchITR2FAA_Sheet1.Cells(i, 13).Text = SecondLevelNode.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(i, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(i, 3).Text = SecondLevelNode.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(i, 4).Text = SecondLevelNode.InnerText
                                            Case "OwnerStatus"
                                                ' Known codes are mapped to display words, so OWNER
                                                ' becomes Owner and BENEFICIAL_OWNER becomes
                                                ' Benificial owner. Any other value, including an
                                                ' empty one, is written unchanged; the display
                                                ' spellings are written exactly as given here.
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                ' The cell is written for every OwnerStatus element,
                                                ' so an unrecognised code still fills column 5 with
                                                ' its raw text.
                                                sprSchITR2FAA_Sheet1.Cells(i, 5).Text = RateApplicable
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(i, 6).Text = SecondLevelNode.InnerText
                                            Case "IBANSWIFTCode"
                                                sprSchITR2FAA_Sheet1.Cells(i, 14).Text = SecondLevelNode.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the text using the current culture,
                                                ' and Format rewrites the result as day/month/year,
                                                ' so a value in yyyy-MM-dd form becomes dd/MM/yyyy.
                                                ' An unparseable value leaves the cell unchanged
                                                ' because of On Error Resume Next.
                                                sprSchITR2FAA_Sheet1.Cells(i, 7).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads the leading numeric part, with a period
                                                ' as decimal separator, and yields 0 when there is
                                                ' none. So 1250.50 stores 1250.5, and an empty or
                                                ' non-numeric element stores 0. The result goes into
                                                ' Value rather than Text, so the cell holds a
                                                ' number.
                                                sprSchITR2FAA_Sheet1.Cells(i, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(i, 9).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(i, 10).Value = Val(SecondLevelNode.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(i, 11).Text = SecondLevelNode.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(i, 12).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The row index advances once per entry, after all its fields, and
                                ' only when the entry had child elements. An empty entry element
                                ' uses no row.
                                i = i + 1
                            End If
                        ' Financial interests go to sprITR2SchFAB_Sheet1 using counter j, with the
                        ' same row-growth and field-matching rules as the bank block.
                        Case "DetailsFinancialInterest"
                            If FirstLevelNode.HasChildNodes Then
                                If j >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(j, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(j, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAB_Sheet1.Cells(j, 13).Text = SecondLevelNode.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 2).Text = SecondLevelNode.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 3).Text = SecondLevelNode.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(j, 4).Text = SecondLevelNode.InnerText
                                            ' Same code-to-text mapping as the bank ownership
                                            ' status, except that the first code recognised here
                                            ' is DIRECT, shown as Direct.
                                            Case "NatureOfInt"
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "DIRECT") Then
                                                    RateApplicable = "Direct"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(j, 5).Text = RateApplicable
                                            Case "DateHeld"
                                                ' DateHeld goes through the same CDate and
                                                ' dd/MM/yyyy conversion as the account opening date.
                                                sprITR2SchFAB_Sheet1.Cells(j, 6).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' TotalInvestment, IncFromInt and IncTaxAmt go
                                                ' through Val, so each of these numeric cells gets 0
                                                ' when its element is empty.
                                                sprITR2SchFAB_Sheet1.Cells(j, 7).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(j, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(j, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(j, 10).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(j, 11).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(j, 12).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                j = j + 1
                            End If
                        ' Immovable property goes to sprITR2SchFAC_Sheet1 via k, using columns 0
                        ' to 11 with ZipCode last in column 11.
                        Case "DetailsImmovableProperty"
                            If FirstLevelNode.HasChildNodes Then
                                If k >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(k, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(k, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAC_Sheet1.Cells(k, 11).Text = SecondLevelNode.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(k, 2).Text = SecondLevelNode.InnerText
                                            ' Ownership uses the same three-code mapping as the
                                            ' bank OwnerStatus field. Unknown codes pass through
                                            ' as written.
                                            Case "Ownership"
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(k, 3).Text = RateApplicable
                                            Case "DateOfAcq"
                                                ' The acquisition date follows the same conversion,
                                                ' and on a parse failure the previous cell text
                                                ' stays.
                                                sprITR2SchFAC_Sheet1.Cells(k, 4).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(k, 5).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(k, 6).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(k, 7).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(k, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(k, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(k, 10).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                k = k + 1
                            End If
                        ' Other assets go to sprITR2SchFAD_Sheet1 via rowD. The column layout
                        ' mirrors the property sheet, with NatureOfAsset in place of the property
                        ' address and IncDrvAsset in place of IncDrvProperty.
                        Case "DetailsOthAssets"
                            If FirstLevelNode.HasChildNodes Then
                                ' Same grow-only-when-full rule as the other sheets, here driven
                                ' by rowD.
                                If rowD >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 11).Text = SecondLevelNode.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 2).Text = SecondLevelNode.InnerText
                                            Case "Ownership"
                                                RateApplicable = SecondLevelNode.InnerText
                                                If (RateApplicable = "OWNER") Then
                                                    RateApplicable = "Owner"
                                                ElseIf (RateApplicable = "BENEFICIAL_OWNER") Then
                                                    RateApplicable = "Benificial owner"
                                                ElseIf (RateApplicable = "BENIFICIARY") Then
                                                    RateApplicable = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 3).Text = RateApplicable
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 4).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 5).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 6).Value = Val(SecondLevelNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 7).Text = SecondLevelNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 8).Value = Val(SecondLevelNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 9).Text = SecondLevelNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 10).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowD = rowD + 1
                            End If
                        ' Accounts with signing authority go to sprITR2SchFAE_Sheet1 via rowE.
                        ' Unlike the other sheets, the institution name and address take columns 0
                        ' and 1, and country name, country code and ZipCode are placed last in
                        ' columns 10 to 12.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If FirstLevelNode.HasChildNodes Then
                                If rowE >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 0).Text = SecondLevelNode.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 1).Text = SecondLevelNode.InnerText
                                            Case "CountryName"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 10).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 11).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 12).Text = SecondLevelNode.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 2).Text = SecondLevelNode.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 3).Text = SecondLevelNode.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 4).Value = Val(SecondLevelNode.InnerText)
                                            ' Any value other than exactly Y is shown as No,
                                            ' including N, lower-case y or an empty element.
                                            Case "IncAccuredTaxFlag"
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "No"
                                                End If
                                            ' The accrued and offered income fields in this block
                                            ' are copied as text rather than passed through Val.
                                            ' The cell receives the string exactly as it appears
                                            ' in the XML.
                                            Case "IncAccuredInAcc"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 6).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 7).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 8).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 9).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowE = rowE + 1
                            End If
                        ' Trusts go to sprITR2SchFAF_Sheet1 via rowF. This is the widest layout
                        ' here, using columns 0 to 16 with ZipCode in 16.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If FirstLevelNode.HasChildNodes Then
                                ' Same grow-only-when-full rule, driven by rowF.
                                If rowF >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 16).Text = SecondLevelNode.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 3).Text = SecondLevelNode.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 4).Text = SecondLevelNode.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 5).Text = SecondLevelNode.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 6).Text = SecondLevelNode.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 7).Text = SecondLevelNode.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 8).Text = SecondLevelNode.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 9).Text = SecondLevelNode.InnerText
                                            Case "DateHeld"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 10).Text = Format(CDate(SecondLevelNode.InnerText), "dd/MM/yyyy")
                                            ' Only Y and N are translated here, and any other
                                            ' value leaves column 11 unchanged. The
                                            ' signing-authority block differs: it writes No for
                                            ' everything but Y.
                                            Case "IncDrvTaxFlag"
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "Yes"
                                                ElseIf SecondLevelNode.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "No"
                                                End If
                                            ' IncDrvFromTrust and the offered-income fields below
                                            ' it are kept as text, not converted with Val.
                                            Case "IncDrvFromTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 12).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 13).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 14).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 15).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                rowF = rowF + 1
                            End If
                        ' Income from other sources goes to sprITR2SchFAG_Sheet1 via rowG, using
                        ' columns 0 to 10 with ZipCode last.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If FirstLevelNode.HasChildNodes Then
                                If rowG >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                Dim SecondLevelNode As XmlNode
                                For n As Integer = 0 To FirstLevelNode.ChildNodes.Count - 1
                                    SecondLevelNode = FirstLevelNode.ChildNodes(n)
                                    If Not SecondLevelNode Is Nothing Then
                                        Select Case SecondLevelNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 0).Text = SecondLevelNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 1).Text = SecondLevelNode.InnerText
                                            Case "ZipCode"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 10).Text = SecondLevelNode.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 2).Text = SecondLevelNode.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 3).Text = SecondLevelNode.InnerText
                                            ' IncDerived is copied as text, like the offered
                                            ' amounts further down.
                                            Case "IncDerived"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 4).Text = SecondLevelNode.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 5).Text = SecondLevelNode.InnerText
                                            ' Same Y/N handling as the trust block: any other
                                            ' value leaves column 6 as it was.
                                            Case "IncDrvTaxFlag"
                                                If SecondLevelNode.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "Yes"
                                                ElseIf SecondLevelNode.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 7).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 8).Text = SecondLevelNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 9).Text = SecondLevelNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' After the loop, each counter equals the number of entries of its
                                ' kind that were written. For example, two trust entries and no
                                ' other-source entries leave rowF at 2 and rowG at 0.
                                rowG = rowG + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
