' Loads the foreign-asset schedule of a return from an XML document into seven spreadsheet grids
' on the form. It finds one root element, walks its direct children, and sends each child to a
' grid chosen by the child's element name. Each grid has its own row counter. Each child element
' becomes one grid row, and its subelements fill fixed columns. Code values are turned into
' display words, dates are rewritten as day/month/year, and amounts are parsed with Val. All
' runtime errors are suppressed, so a field that fails to convert leaves its cell untouched and
' the import carries on with the next statement.
Imports System.Xml
Imports System.Xml.XPath
Imports System.Math
Imports SelriLia.ScrapDetails
Partial Public Class frmITR4
    Inherits System.Windows.Forms.Form


    ''' <summary>
    ''' Fills the grids from the first element matching strVar followed by RootNodeName, using nsmgr
    ''' to resolve any prefix in that path. strVar is also stripped from every element name before
    ''' matching, so the Case labels below are written without it. Neither ByRef argument is
    ''' reassigned here. The grids are written starting at row 0 each time, so earlier contents in
    ''' those rows are overwritten field by field rather than cleared first.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' 1          DetailsForiegnBank
        ' 2          DetailsFinancialInterest
        ' 3          DetailsImmovableProperty
        ' 4          DetailsOthAssets
        ' 5          DetailsOfAccntsHvngSigningAuth
        ' 6          DetailsOfTrustOutIndiaTrustee
        ' 7          DetailsOfOthSourcesIncOutsideIndia
        On Error Resume Next
        ' Because errors resume at the next statement, a failing SelectSingleNode leaves childnode
        ' as Nothing, and the check below then ends the import quietly.
        Dim childnode As XmlNode
        ' The leading // searches the whole document, not just the top level. If several elements
        ' match, only the first in document order is imported.
        childnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing schedule section is not an error: the grids are simply left as they are.
        If childnode Is Nothing Then Exit Sub

        ' An empty root element produces no rows and no grid changes.
        If childnode.HasChildNodes Then
            Dim node As XmlNode
            ' There is one independent row index per grid, so records of different kinds can
            ' appear interleaved in the XML and still land in consecutive rows of their own grid.
            ' Each index starts at 0 for every call.
            Dim iRow1 As Integer = 0 'DetailsForiegnBank
            Dim iRow2 As Integer = 0 'DetailsFinancialInterest
            Dim iRow3 As Integer = 0 'DetailsImmovableProperty
            Dim iRow4 As Integer = 0 'DetailsOthAssets
            Dim iRow5 As Integer = 0 'DetailsOfAccntsHvngSigningAuth
            Dim iRow6 As Integer = 0 'DetailsOfTrustOutIndiaTrustee
            Dim iRow7 As Integer = 0 'DetailsOfOthSourcesIncOutsideIndia
            ' This is shared scratch text for the code-to-word conversions. Every branch assigns
            ' it from the current subnode before reading it, so no value carries over from one
            ' record or section to the next.
            Dim strDetails As String = ""
            ' Only direct children of the root are examined. Text, comment and whitespace nodes
            ' also appear in ChildNodes, but their names match no Case and they fall through
            ' untouched.
            For i As Integer = 0 To childnode.ChildNodes.Count - 1
                node = childnode.ChildNodes(i)
                If Not node Is Nothing Then
                    ' Replace removes every occurrence of strVar in the name, not only a leading
                    ' one. Element names not listed below are ignored.
                    Select Case node.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"
                            ' A record element with no children does not consume a row, so the
                            ' next real record still takes the next index.
                            If node.HasChildNodes Then
                                ' The row index rises by exactly one per record and never gets
                                ' ahead of RowCount by more than that, so adding a single row is
                                ' enough. For example, with a one-row grid the first record uses
                                ' row 0; for the second, iRow1 = 1 >= 1, so RowCount becomes 2 and
                                ' row 1 is written.
                                If iRow1 >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        ' Subelements may come in any order, because each is
                                        ' matched by name to its fixed column. A subelement that
                                        ' is repeated overwrites the same cell, so the last one
                                        ' wins.
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                ' The column indexes here must stay in step with the
                                                ' column layout of the foreign bank grid. Inserting
                                                ' a column in the grid means renumbering every cell
                                                ' below in this section.
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 1).Text = subnode.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 2).Text = subnode.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 3).Text = subnode.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 4).Text = subnode.InnerText
                                            Case "OwnerStatus"
                                                ' The known uppercase codes become the display words
                                                ' below, spelled exactly as written. Any other
                                                ' value, including an empty one, is shown unchanged.
                                                strDetails = subnode.InnerText
                                                If strDetails = "OWNER" Then
                                                    strDetails = "Owner"
                                                ElseIf strDetails = "BENEFICIAL_OWNER" Then
                                                    strDetails = "Benificial owner"
                                                ElseIf strDetails = "BENIFICIARY" Then
                                                    strDetails = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 5).Text = strDetails
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 6).Text = subnode.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the text using the current culture's
                                                ' rules. If parsing fails, the error is skipped and
                                                ' the cell keeps its previous text. In the output
                                                ' pattern, "/" is the culture's date separator, so a
                                                ' value read as 1 April 2015 shows as 01/04/2015
                                                ' only where that separator is a slash.
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 7).Text = Format(CDate(subnode.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads the leading number and ignores the rest,
                                                ' always using "." as the decimal point. For example
                                                ' "1234.50" gives 1234.5, "12,500" gives 12, and
                                                ' text with no leading digits gives 0. The numeric
                                                ' result goes into Value rather than Text so the
                                                ' grid keeps it as a number.
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 8).Value = Val(subnode.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 9).Value = Val(subnode.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 10).Value = Val(subnode.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 11).Text = subnode.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(iRow1, 12).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The counter advances after all subelements are processed, even
                                ' if none of them matched a known name. Such a record therefore
                                ' still occupies a row.
                                iRow1 = iRow1 + 1
                            End If
                        ' Financial-interest records follow the same row pattern as the bank
                        ' section, but fill a separate grid with their own column order.
                        Case "DetailsFinancialInterest"
                            If node.HasChildNodes Then
                                ' This grows the grid by one row when needed, using the same
                                ' reasoning as the bank section.
                                If iRow2 >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 1).Text = subnode.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 2).Text = subnode.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 3).Text = subnode.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 4).Text = subnode.InnerText
                                            Case "NatureOfInt"
                                                strDetails = subnode.InnerText
                                                ' Unlike the ownership fields, this one recognises
                                                ' DIRECT instead of OWNER. An OWNER value would pass
                                                ' through in uppercase.
                                                If strDetails = "DIRECT" Then
                                                    strDetails = "Direct"
                                                ElseIf strDetails = "BENEFICIAL_OWNER" Then
                                                    strDetails = "Benificial owner"
                                                ElseIf strDetails = "BENIFICIARY" Then
                                                    strDetails = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 5).Text = strDetails
                                            Case "DateHeld"
                                                ' This uses the same culture-dependent parse and
                                                ' reformat as the account opening date. An
                                                ' unparsable value leaves the cell unchanged.
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 6).Text = Format(CDate(subnode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 7).Value = Val(subnode.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 8).Value = Val(subnode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 9).Text = subnode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 10).Value = Val(subnode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 11).Text = subnode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(iRow2, 12).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                iRow2 = iRow2 + 1
                            End If
                        ' Immovable property records have no entity or account fields. Their dates
                        ' and amounts start two columns earlier than in the financial-interest
                        ' grid.
                        Case "DetailsImmovableProperty"
                            If node.HasChildNodes Then
                                If iRow3 >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 1).Text = subnode.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 2).Text = subnode.InnerText
                                            Case "Ownership"
                                                ' This uses the same code-to-word mapping as the
                                                ' bank OwnerStatus field. Unknown codes pass through
                                                ' as they are.
                                                strDetails = subnode.InnerText
                                                If strDetails = "OWNER" Then
                                                    strDetails = "Owner"
                                                ElseIf strDetails = "BENEFICIAL_OWNER" Then
                                                    strDetails = "Benificial owner"
                                                ElseIf strDetails = "BENIFICIARY" Then
                                                    strDetails = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 3).Text = strDetails
                                            Case "DateOfAcq"
                                                ' The acquisition date is converted like the other
                                                ' dates. If conversion fails, the column keeps
                                                ' whatever text that row held before.
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 4).Text = Format(CDate(subnode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 5).Value = Val(subnode.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 6).Value = Val(subnode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 7).Text = subnode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 8).Value = Val(subnode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 9).Text = subnode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(iRow3, 10).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                iRow3 = iRow3 + 1
                            End If
                        ' The other-asset grid mirrors the property grid column for column, with
                        ' the nature of the asset in place of the property address.
                        Case "DetailsOthAssets"
                            If node.HasChildNodes Then
                                If iRow4 >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 1).Text = subnode.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 2).Text = subnode.InnerText
                                            Case "Ownership"
                                                ' This is again the Owner / beneficial owner /
                                                ' beneficiary mapping, with any other value kept
                                                ' verbatim.
                                                strDetails = subnode.InnerText
                                                If strDetails = "OWNER" Then
                                                    strDetails = "Owner"
                                                ElseIf strDetails = "BENEFICIAL_OWNER" Then
                                                    strDetails = "Benificial owner"
                                                ElseIf strDetails = "BENIFICIARY" Then
                                                    strDetails = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 3).Text = strDetails
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 4).Text = Format(CDate(subnode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 5).Value = Val(subnode.InnerText)
                                            Case "IncDrvAsset"
                                                ' The income derived from the asset is stored as a
                                                ' number through Val, in the same column that the
                                                ' property grid uses for property income.
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 6).Value = Val(subnode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 7).Text = subnode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 8).Value = Val(subnode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 9).Text = subnode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(iRow4, 10).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                iRow4 = iRow4 + 1
                            End If
                        ' The signing-authority grid has no country columns, so the institution
                        ' name starts at column 0.
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If node.HasChildNodes Then
                                If iRow5 >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 0).Text = subnode.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 1).Text = subnode.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 2).Text = subnode.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 3).Text = subnode.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                ' The peak balance or investment is the only field
                                                ' in this section stored as a number. The later
                                                ' amount fields are copied as text.
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 4).Value = Val(subnode.InnerText)
                                            Case "IncAccuredTaxFlag"
                                                ' Every value other than exactly "Y" shows as "No",
                                                ' including an empty or lowercase value. The
                                                ' comparison is case-sensitive.
                                                If subnode.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(iRow5, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(iRow5, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                ' The accrued income is copied as raw text without
                                                ' Val, so any formatting in the XML appears in the
                                                ' cell as it is.
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 6).Text = subnode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 7).Text = subnode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 8).Text = subnode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(iRow5, 9).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                iRow5 = iRow5 + 1
                            End If
                        ' Trust records fill sixteen columns, 0 through 15: country, then names
                        ' and addresses of the trust, other trustees, settlor and beneficiaries,
                        ' then the holding date and income fields.
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If node.HasChildNodes Then
                                If iRow6 >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 1).Text = subnode.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 2).Text = subnode.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 3).Text = subnode.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 4).Text = subnode.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 5).Text = subnode.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 6).Text = subnode.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 7).Text = subnode.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 8).Text = subnode.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 9).Text = subnode.InnerText
                                            Case "DateHeld"
                                                ' Unlike the other date fields, this date is copied
                                                ' as raw XML text and not reformatted.
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 10).Text = subnode.InnerText
                                            Case "IncDrvTaxFlag"
                                                ' Only "Y" and "N" change the cell here. Any other
                                                ' value leaves the previous text in column 11, which
                                                ' differs from the signing-authority flag that
                                                ' defaults to "No".
                                                If subnode.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(iRow6, 11).Text = "Yes"
                                                ElseIf subnode.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(iRow6, 11).Text = "No"
                                                End If
                                            Case "IncDrvFromTrust"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 12).Text = subnode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 13).Text = subnode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 14).Text = subnode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(iRow6, 15).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                iRow6 = iRow6 + 1
                            End If
                        ' Other-source income records fill ten columns, 0 through 9, starting with
                        ' country and the paying person's details.
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If node.HasChildNodes Then
                                If iRow7 >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                For j As Integer = 0 To node.ChildNodes.Count - 1
                                    Dim subnode As XmlNode
                                    subnode = node.ChildNodes(j)
                                    If Not subnode Is Nothing Then
                                        Select Case subnode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 0).Text = subnode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 1).Text = subnode.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 2).Text = subnode.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 3).Text = subnode.InnerText
                                            Case "IncDerived"
                                                ' The derived income is written as text, not parsed
                                                ' with Val, so the cell shows exactly what the XML
                                                ' holds.
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 4).Text = subnode.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 5).Text = subnode.InnerText
                                            Case "IncDrvTaxFlag"
                                                ' As in the trust section, a value other than "Y" or
                                                ' "N" leaves column 6 unchanged.
                                                If subnode.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(iRow7, 6).Text = "Yes"
                                                ElseIf subnode.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(iRow7, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 7).Text = subnode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 8).Text = subnode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(iRow7, 9).Text = subnode.InnerText
                                        End Select
                                    End If
                                Next
                                ' This is the last row counter. Once the loop over the root's
                                ' children ends, the grids contain every record found in document
                                ' order.
                                iRow7 = iRow7 + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub


End Class
