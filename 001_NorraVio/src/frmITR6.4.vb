' Reads the foreign-asset schedule out of a loaded XML document and copies it into seven grid
' sheets on the form, one sheet for each kind of section element. ImportScheduleFA finds a single
' parent element by its prefixed name and walks that element's direct children. It sends each
' child, by its name with the prefix removed, to a block that owns one sheet and one row counter.
' Within a block, each field child is written to a fixed column of the current row: codes become
' display words, dates are reformatted and amounts are parsed with Val, and then the counter moves
' on. All errors are suppressed, so a bad value leaves its cell as it was and the import goes on
' with the next statement.
Imports System.Xml
Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Expects strVar to be the prefix text that appears in the qualified element names, and nsmgr
    ''' must resolve any namespace prefix it contains so the XPath can match. RootNodeName is
    ''' appended to strVar to form the parent element's name. Rows are filled from index 0 of each
    ''' sheet on every call, so calling again overwrites earlier rows rather than appending after
    ''' them.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, strVar As String, RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any runtime error, such as CDate failing on a malformed date, skips only the failing
        ' statement. That cell keeps whatever it held before, and later fields and rows are still
        ' imported, so the caller sees no exception from this method.
        On Error Resume Next
        Dim Parentnode As XmlNode
        ' The leading // searches the whole document, and only the first match in document order
        ' is used, so later elements with the same name are ignored. If nsmgr cannot resolve the
        ' prefix, the XPath error is swallowed, Parentnode stays Nothing and the next line exits.
        Parentnode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' A missing parent, or a parent with no children, leaves every sheet untouched.
        If Parentnode Is Nothing Then Exit Sub
        If Parentnode.HasChildNodes() = False Then Exit Sub

        ' One row counter per sheet, each holding the index of the next row to write for its
        ' section. They start at 0, so import always begins at the sheet's first row. Owner is
        ' scratch text shared by the ownership and interest-nature cases, and it is reassigned
        ' before each use, so nothing carries over between rows or sections.
        Dim Node As XmlNode, RowCountFAA As Integer = 0, RowCountFAB As Integer = 0, RowCountFAC As Integer = 0
        Dim RowCountFAD As Integer = 0, RowCountFAE As Integer = 0, RowCountFAF As Integer = 0, RowCountFAG As Integer = 0, Owner As String = ""
        ' Only direct children of the parent are examined. Any text, whitespace or comment nodes
        ' have names such as #text that match no Case, so they fall through without using a row.
        For i = 0 To Parentnode.ChildNodes.Count - 1
            Node = Parentnode.ChildNodes(i)
            If Node IsNot Nothing Then
                ' Replace strips every occurrence of strVar from the name, so the names below are
                ' compared without the prefix. A name not listed below is skipped and uses no row.
                Select Case Node.Name.Replace(strVar, "")

                    'Schedule - FA
                    Case "DetailsForiegnBank"
                        ' A section element without children does not consume a row, so empty
                        ' elements leave no gaps in the grid.
                        If Node.HasChildNodes Then
                            ' Grows the sheet by exactly one row when the counter has reached its
                            ' end. Example: with RowCount 1 and three bank elements, the first
                            ' writes row 0 without growing, the second finds 1 >= 1 and raises
                            ' RowCount to 2 for row 1, and the third raises it to 3 for row 2.
                            ' Existing rows are reused, and the sheet is never shrunk here.
                            If RowCountFAA >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            ' Fields are read from the element's direct children only. Anything
                            ' nested below a field is flattened into that field's InnerText.
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then

                                    ' Fields may appear in any order because each one writes to
                                    ' its own fixed column, and if a field repeats, the last
                                    ' occurrence wins. Column indexes do not follow the XML order:
                                    ' ZipCode lands in column 13 and IBANSWIFTCode in 14, so
                                    ' changing the sheet's column layout means changing these
                                    ' indexes too.
                                    Select Case _aNode.Name.Replace(strVar, "")

                                        '-S-
                                        Case "CountryName"
                                            ' Text fields are copied as they stand through
                                            ' InnerText, which joins the text of all descendants,
                                            ' so any whitespace inside the element is kept.
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 13).Text = _aNode.InnerText
                                        Case "Bankname"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 2).Text = _aNode.InnerText
                                        Case "AddressOfBank"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 3).Text = _aNode.InnerText
                                        Case "NameAsInAccount"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 4).Text = _aNode.InnerText
                                        Case "OwnerStatus"
                                            ' Maps the three ownership codes to mixed-case display
                                            ' text, and any other code is written unchanged. For
                                            ' example, BENEFICIAL_OWNER becomes Benificial owner,
                                            ' while an unexpected value such as JOINT would appear
                                            ' as JOINT.
                                            Owner = _aNode.InnerText
                                            If Owner = "OWNER" Then
                                                Owner = "Owner"
                                            Else
                                                If Owner = "BENEFICIAL_OWNER" Then
                                                    Owner = "Benificial owner"
                                                Else
                                                    If Owner = "BENIFICIARY" Then
                                                        Owner = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 5).Text = Owner
                                        Case "ForeignAccountNumber"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 6).Text = _aNode.InnerText
                                        Case "IBANSWIFTCode"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 14).Text = _aNode.InnerText
                                        Case "AccOpenDate"
                                            ' CDate parses the text and Format rewrites it as
                                            ' day/month/year, so 2015-03-31 is shown as
                                            ' 31/03/2015. Text that CDate cannot parse raises an
                                            ' error that is skipped, leaving column 7 unchanged.
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 7).Text = Format(CDate(_aNode.InnerText), "dd/MM/yyyy")
                                        Case "PeakBalanceDuringYear"
                                            ' Amounts go into Value as numbers through Val, which
                                            ' reads the leading numeric part and gives 0 for
                                            ' non-numeric text. For example, 2500.75 gives
                                            ' 2500.75, 120abc gives 120 and an empty element gives
                                            ' 0. Val takes only a period as the decimal separator,
                                            ' and a comma ends the number, so 1,200 gives 1.
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 8).Value = Val(_aNode.InnerText)
                                        Case "IntrstAccured"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 9).Value = Val(_aNode.InnerText)
                                        Case "IntrstTaxAmt"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 10).Value = Val(_aNode.InnerText)
                                        Case "IntrstTaxSch"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 11).Text = _aNode.InnerText
                                        Case "IntrstTaxSchNo"
                                            sprSchITR2FAA_Sheet1.Cells(RowCountFAA, 12).Text = _aNode.InnerText

                                            '-E-

                                    End Select

                                End If
                            Next

                            ' Advances only after all fields of this element are written, so the
                            ' next bank element gets a new row. An element whose children match no
                            ' field still advances, leaving that row's cells as they were.
                            RowCountFAA += 1

                        End If


                    ' Same row-per-element pattern as the bank block, but with its own counter and
                    ' sheet; ZipCode again goes to column 13.
                    Case "DetailsFinancialInterest"
                        If Node.HasChildNodes Then
                            ' This sheet grows independently of the bank sheet, under the same
                            ' rule of adding one row at the end.
                            If RowCountFAB >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "CountryName"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 13).Text = _aNode.InnerText
                                        Case "NatureOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 2).Text = _aNode.InnerText
                                        Case "NameOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 3).Text = _aNode.InnerText
                                        Case "AddressOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 4).Text = _aNode.InnerText
                                        Case "NatureOfInt"
                                            ' Interest nature uses DIRECT instead of OWNER as its
                                            ' first code. The other two codes map as in the
                                            ' ownership case, and unknown codes pass through
                                            ' unchanged.
                                            Owner = _aNode.InnerText
                                            If Owner = "DIRECT" Then
                                                Owner = "Direct"
                                            Else
                                                If Owner = "BENEFICIAL_OWNER" Then
                                                    Owner = "Benificial owner"
                                                Else
                                                    If Owner = "BENIFICIARY" Then
                                                        Owner = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 5).Text = Owner
                                        Case "DateHeld"
                                            ' DateHeld is reformatted like the account opening
                                            ' date, and a parse failure leaves column 6 untouched.
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 6).Text = Format(CDate(_aNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            ' TotalInvestment and the other amounts in this block
                                            ' are numeric Values parsed with Val, so unreadable
                                            ' text becomes 0 rather than being skipped.
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 7).Value = Val(_aNode.InnerText)
                                        Case "IncFromInt"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 8).Value = Val(_aNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 9).Text = _aNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 10).Value = Val(_aNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 11).Text = _aNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAB_Sheet1.Cells(RowCountFAB, 12).Text = _aNode.InnerText
                                            '-E-
                                    End Select

                                End If
                            Next

                            RowCountFAB += 1

                        End If


                    ' Immovable-property rows use a shorter layout with ZipCode in column 11, so
                    ' the indexes differ from the two blocks above even where the field names are
                    ' the same.
                    Case "DetailsImmovableProperty"
                        If Node.HasChildNodes Then
                            If RowCountFAC >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "CountryName"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 11).Text = _aNode.InnerText
                                        Case "AddressOfProperty"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 2).Text = _aNode.InnerText
                                        ' Ownership reuses the OWNER, BENEFICIAL_OWNER and
                                        ' BENIFICIARY mapping from the bank block and writes the
                                        ' result to column 3.
                                        Case "Ownership"
                                            Owner = _aNode.InnerText
                                            If Owner = "OWNER" Then
                                                Owner = "Owner"
                                            Else
                                                If Owner = "BENEFICIAL_OWNER" Then
                                                    Owner = "Benificial owner"
                                                Else
                                                    If Owner = "BENIFICIARY" Then
                                                        Owner = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 3).Text = Owner
                                        Case "DateOfAcq"
                                            ' A date that fails to parse leaves column 4 as it
                                            ' was, while the rest of the row is still filled.
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 4).Text = Format(CDate(_aNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 5).Value = Val(_aNode.InnerText)
                                        Case "IncDrvProperty"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 6).Value = Val(_aNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 7).Text = _aNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 8).Value = Val(_aNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 9).Text = _aNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAC_Sheet1.Cells(RowCountFAC, 10).Text = _aNode.InnerText
                                            '-E-
                                    End Select

                                End If
                            Next

                            RowCountFAC += 1

                        End If

                    ' Other-asset rows share the immovable-property column layout, with
                    ' NatureOfAsset in column 2 and IncDrvAsset in column 6, where the property
                    ' block puts IncDrvProperty.
                    Case "DetailsOthAssets"
                        If Node.HasChildNodes Then
                            If RowCountFAD >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "CountryName"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 11).Text = _aNode.InnerText
                                        Case "NatureOfAsset"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 2).Text = _aNode.InnerText
                                        Case "Ownership"
                                            Owner = _aNode.InnerText
                                            If Owner = "OWNER" Then
                                                Owner = "Owner"
                                            Else
                                                If Owner = "BENEFICIAL_OWNER" Then
                                                    Owner = "Benificial owner"
                                                Else
                                                    If Owner = "BENIFICIARY" Then
                                                        Owner = "Benificiary"
                                                    End If
                                                End If
                                            End If
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 3).Text = Owner
                                        Case "DateOfAcq"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 4).Text = Format(CDate(_aNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 5).Value = Val(_aNode.InnerText)
                                        Case "IncDrvAsset"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 6).Value = Val(_aNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 7).Text = _aNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 8).Value = Val(_aNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 9).Text = _aNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAD_Sheet1.Cells(RowCountFAD, 10).Text = _aNode.InnerText
                                            '-E-
                                    End Select

                                End If
                            Next

                            RowCountFAD += 1

                        End If


                    ' Signing-authority accounts put the institution's name and address first and
                    ' move the country fields to columns 10 to 12, unlike every other section.
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If Node.HasChildNodes Then
                            If RowCountFAE >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "NameOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 0).Text = _aNode.InnerText
                                        Case "AddressOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 1).Text = _aNode.InnerText
                                        Case "CountryName"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 10).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 11).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 12).Text = _aNode.InnerText
                                        Case "NameMentionedInAccnt"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 2).Text = _aNode.InnerText
                                        Case "InstitutionAccountNumber"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 3).Text = _aNode.InnerText
                                        Case "PeakBalanceOrInvestment"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 4).Value = Val(_aNode.InnerText)
                                        ' Only Y gives Yes; N, an empty element or any other text
                                        ' gives No. So this column is always filled whenever the
                                        ' flag element is present.
                                        Case "IncAccuredTaxFlag"
                                            If _aNode.InnerText = "Y" Then
                                                sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 5).Text = "Yes"
                                            Else
                                                sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 5).Text = "No"
                                            End If
                                        Case "IncAccuredInAcc"
                                            ' Unlike the amount fields in the earlier sections,
                                            ' these income values are copied as raw text rather
                                            ' than passed through Val, so a value such as 1,200 is
                                            ' kept exactly as written.
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 6).Text = _aNode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 7).Text = _aNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 8).Text = _aNode.InnerText
                                        Case "IncOfferedSchNo"

                                            sprITR2SchFAE_Sheet1.Cells(RowCountFAE, 9).Text = _aNode.InnerText
                                            '-E-
                                    End Select

                                End If
                            Next

                            ' Advances once per signing-authority element, no matter how many of
                            ' its fields were recognised.
                            RowCountFAE += 1

                        End If


                    ' Trust rows use the widest layout, with ZipCode in column 16 after the
                    ' trustee, settlor, beneficiary, date and income columns.
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If Node.HasChildNodes Then
                            If RowCountFAF >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "CountryName"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 16).Text = _aNode.InnerText
                                        Case "NameOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 2).Text = _aNode.InnerText
                                        Case "AddressOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 3).Text = _aNode.InnerText
                                        Case "NameOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 4).Text = _aNode.InnerText
                                        Case "AddressOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 5).Text = _aNode.InnerText
                                        Case "NameOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 6).Text = _aNode.InnerText
                                        Case "AddressOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 7).Text = _aNode.InnerText
                                        Case "NameOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 8).Text = _aNode.InnerText
                                        Case "AddressOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 9).Text = _aNode.InnerText
                                        Case "DateHeld"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 10).Text = Format(CDate(_aNode.InnerText), "dd/MM/yyyy")
                                        ' Only Y and N are translated here; any other flag text
                                        ' leaves column 11 as it was. The signing-authority flag
                                        ' instead defaults to No.
                                        Case "IncDrvTaxFlag"
                                            If _aNode.InnerText = "Y" Then
                                                sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 11).Text = "Yes"
                                            Else
                                                If _aNode.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 11).Text = "No"
                                                End If
                                            End If
                                        Case "IncDrvFromTrust"
                                            ' Trust income amounts are stored as text, as in the
                                            ' signing-authority block, and are not passed through
                                            ' Val.
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 12).Text = _aNode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 13).Text = _aNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 14).Text = _aNode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAF_Sheet1.Cells(RowCountFAF, 15).Text = _aNode.InnerText
                                            '-E-
                                    End Select

                                End If
                            Next

                            RowCountFAF += 1

                        End If

                    ' Other-source income rows use columns 0 to 10, with ZipCode last in column
                    ' 10.
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If Node.HasChildNodes Then
                            If RowCountFAG >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                            Dim _aNode As XmlNode
                            For j = 0 To Node.ChildNodes.Count - 1
                                _aNode = Node.ChildNodes(j)
                                If _aNode IsNot Nothing Then
                                    Select Case _aNode.Name.Replace(strVar, "")
                                        '-S-
                                        Case "CountryName"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 0).Text = _aNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 1).Text = _aNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 10).Text = _aNode.InnerText
                                        Case "NameOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 2).Text = _aNode.InnerText
                                        Case "AddressOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 3).Text = _aNode.InnerText
                                        Case "IncDerived"
                                            ' IncDerived is kept as text, unlike the Val-parsed
                                            ' amounts in the asset sections.
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 4).Text = _aNode.InnerText
                                        Case "NatureOfInc"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 5).Text = _aNode.InnerText
                                        ' Same two-value flag handling as the trust block: Y or N
                                        ' set column 6, and anything else leaves it unchanged.
                                        Case "IncDrvTaxFlag"
                                            If _aNode.InnerText = "Y" Then
                                                sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 6).Text = "Yes"
                                            Else
                                                If _aNode.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 6).Text = "No"
                                                End If
                                            End If

                                        Case "IncOfferedAmt"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 7).Text = _aNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 8).Text = _aNode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAG_Sheet1.Cells(RowCountFAG, 9).Text = _aNode.InnerText
                                            '-E-

                                    End Select

                                End If
                            Next

                            ' Each of the seven counters advances on its own, so sections can be
                            ' mixed in any order under the parent and still fill consecutive rows
                            ' of their own sheets.
                            RowCountFAG += 1

                        End If

                End Select

            End If
        Next

    End Sub

End Class
