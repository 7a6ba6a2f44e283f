' Fills the foreign-asset schedule grids on the form from an imported XML return. The one routine
' finds a single root element, walks its direct children, and sends each recognised child group to
' its own spreadsheet: bank accounts, financial interests, immovable property, other assets,
' accounts with signing authority, trusts, and other income from outside India. A separate row
' counter for each sheet decides which row the next group fills, and it grows the sheet by one row
' when the counter reaches the current row count. Leaf values are copied as text, parsed with Val
' into numeric cell values, reformatted as dates, or mapped from codes to display labels.
Imports System.Xml
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Security.Cryptography.X509Certificates
Imports System.Security.Cryptography.Xml
Imports System.Security.Cryptography
Imports System.Drawing.Printing
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.Model
Partial Public Class frmITR416
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Fills the seven foreign-asset sheets, writing from row 0 of each sheet. Rows that already
    ''' hold data are overwritten, not appended to. strVar is added before RootNodeName in the XPath
    ''' and stripped from every child name before matching, so it works as a shared name prefix.
    ''' Neither XmlDoc nor nsmgr is reassigned, even though both are passed ByRef.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)

        ' Any runtime error skips only the failing statement, and the loop goes on. For example, a
        ' date that CDate cannot convert leaves that cell as it was, while the rest of the group
        ' still loads.
        On Error Resume Next
        Dim xmlnod As XmlNode
        ' The leading "//" finds the first matching element at any depth. When several elements
        ' share the name, only the first is imported.
        xmlnod = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no root element the routine leaves every sheet untouched.
        If xmlnod Is Nothing Then Exit Sub
        Dim ValueNod As XmlNode
        ' There is one counter per target sheet, in order FAA, FAB, FAC, FAD, FAE, FAF, FAG. Each
        ' starts at 0 and is the next row to fill in its own sheet. Group types can come in any
        ' order in the XML, because each counter moves on its own.
        Dim RCount, RCount1, RCount2, RCount3, RCount4, RCount5, RCount6 As Integer
        ' AssetType is a scratch value shared by every ownership and interest mapping below. Each
        ' case sets it again before using it, so nothing carries over between groups.
        Dim AssetType As String = ""
        If xmlnod.HasChildNodes Then
            For i As Integer = 0 To xmlnod.ChildNodes.Count - 1
                ValueNod = xmlnod.ChildNodes(i)
                If Not ValueNod Is Nothing Then
                    ' Only direct children of the root are checked. Unknown element names match no
                    ' Case and are skipped without using a row.
                    Select Case ValueNod.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"
                            If ValueNod.HasChildNodes Then
                                ' VB compares left to right, so this reads as (RCount < RowCount)
                                ' = False, meaning the sheet grows when the counter has reached
                                ' the row count. Example: a sheet with 2 rows and RCount = 2 gives
                                ' 2 < 2 = False, which equals False, so RowCount becomes 3 before
                                ' row 2 is filled. With RCount = 1 the existing row 1 is reused.
                                If RCount < sprSchITR2FAA_Sheet1.RowCount = False Then sprSchITR2FAA_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        ' Leaf elements can come in any order. Each name fixes the
                                        ' column it lands in, and a missing element leaves its
                                        ' cell as it was.
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 1).Text = chkNode.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 2).Text = chkNode.InnerText
                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 3).Text = chkNode.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 4).Text = chkNode.InnerText
                                            Case "OwnerStatus"
                                                ' Known ownership codes become display labels. Any
                                                ' other value, including an empty one, is written
                                                ' unchanged.
                                                AssetType = chkNode.InnerText
                                                If AssetType = "OWNER" Then
                                                    AssetType = "Owner"
                                                ElseIf AssetType = "BENEFICIAL_OWNER" Then
                                                    AssetType = "Benificial owner"
                                                ElseIf AssetType = "BENIFICIARY" Then
                                                    AssetType = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 5).Text = AssetType
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 6).Text = chkNode.InnerText
                                            Case "AccOpenDate"
                                                ' CDate parses the XML text, and Format writes it
                                                ' day-first. For example, "2015-04-01" is shown as
                                                ' "01/04/2015".
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 7).Text = Format(CDate(chkNode.InnerText), "dd/MM/yyyy")
                                            Case "PeakBalanceDuringYear"
                                                ' Val reads the leading numeric part and gives 0 for
                                                ' text that is not numeric. For example, "1500.50"
                                                ' stores 1500.5 and "abc" stores 0. The cell gets a
                                                ' numeric Value, not Text.
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 8).Value = Val(chkNode.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 9).Value = Val(chkNode.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 10).Value = Val(chkNode.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 11).Text = chkNode.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(RCount, 12).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' The counter moves on only after a group that had child nodes. A
                                ' group whose children all had unknown names still uses up a row,
                                ' which stays blank.
                                RCount = RCount + 1
                            End If
                        Case "DetailsFinancialInterest"
                            If ValueNod.HasChildNodes Then
                                ' Same growth rule as the bank sheet, applied to the
                                ' financial-interest sheet with its own counter RCount1.
                                If RCount1 < sprITR2SchFAB_Sheet1.RowCount = False Then sprITR2SchFAB_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 1).Text = chkNode.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 2).Text = chkNode.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 3).Text = chkNode.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 4).Text = chkNode.InnerText
                                            Case "NatureOfInt"
                                                ' The interest codes here also include DIRECT. Any
                                                ' unlisted code is written unchanged.
                                                AssetType = chkNode.InnerText
                                                If AssetType = "DIRECT" Then
                                                    AssetType = "Direct"
                                                ElseIf AssetType = "BENEFICIAL_OWNER" Then
                                                    AssetType = "Benificial owner"
                                                ElseIf AssetType = "BENIFICIARY" Then
                                                    AssetType = "Benificiary"
                                                End If

                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 5).Text = AssetType
                                            Case "DateHeld"
                                                ' The acquisition date is reformatted day-first in
                                                ' the same way as the bank opening date. An
                                                ' unparseable value leaves column 6 as it was.
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 6).Text = Format(CDate(chkNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' Money values in this group (investment, income,
                                                ' tax) are stored as numbers through Val.
                                                ' Descriptive fields stay text.
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 7).Value = Val(chkNode.InnerText)
                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 8).Value = Val(chkNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 9).Text = chkNode.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 10).Value = Val(chkNode.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 11).Text = chkNode.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(RCount1, 12).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next financial-interest row after a group with
                                ' children.
                                RCount1 = RCount1 + 1
                            End If

                        Case "DetailsImmovableProperty"
                            If ValueNod.HasChildNodes Then
                                ' Same grow-when-reached rule for the immovable-property sheet,
                                ' using RCount2.
                                If RCount2 < sprITR2SchFAC_Sheet1.RowCount = False Then sprITR2SchFAC_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 1).Text = chkNode.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 2).Text = chkNode.InnerText
                                            Case "Ownership"
                                                ' Ownership uses the same three-code mapping as the
                                                ' bank group, so the labels match across sheets.
                                                AssetType = chkNode.InnerText
                                                If AssetType = "OWNER" Then
                                                    AssetType = "Owner"
                                                ElseIf AssetType = "BENEFICIAL_OWNER" Then
                                                    AssetType = "Benificial owner"
                                                ElseIf AssetType = "BENIFICIARY" Then
                                                    AssetType = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 3).Text = AssetType
                                            Case "DateOfAcq"
                                                ' Acquisition date is shown day-first. CDate
                                                ' failures are absorbed by the error handler.
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 4).Text = Format(CDate(chkNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 5).Value = Val(chkNode.InnerText)
                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 6).Value = Val(chkNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 7).Text = chkNode.InnerText

                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 8).Value = Val(chkNode.InnerText)

                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 9).Text = chkNode.InnerText

                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(RCount2, 10).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next property row.
                                RCount2 = RCount2 + 1
                            End If

                        Case "DetailsOthAssets"
                            If ValueNod.HasChildNodes Then
                                ' Same row-growth rule for the other-assets sheet, using RCount3.
                                If RCount3 < sprITR2SchFAD_Sheet1.RowCount = False Then sprITR2SchFAD_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 1).Text = chkNode.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 2).Text = chkNode.InnerText
                                            Case "Ownership"
                                                ' The same ownership mapping as the property sheet,
                                                ' written to column 3.
                                                AssetType = chkNode.InnerText
                                                If AssetType = "OWNER" Then
                                                    AssetType = "Owner"
                                                ElseIf AssetType = "BENEFICIAL_OWNER" Then
                                                    AssetType = "Benificial owner"
                                                ElseIf AssetType = "BENIFICIARY" Then
                                                    AssetType = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 3).Text = AssetType
                                            Case "DateOfAcq"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 4).Text = Format(CDate(chkNode.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                ' Investment, derived income and tax amount go into
                                                ' columns 5, 6 and 8 as numeric values.
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 5).Value = Val(chkNode.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 6).Value = Val(chkNode.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 7).Text = chkNode.InnerText

                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 8).Value = Val(chkNode.InnerText)

                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 9).Text = chkNode.InnerText

                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(RCount3, 10).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next other-assets row.
                                RCount3 = RCount3 + 1
                            End If

                        Case "DetailsOfAccntsHvngSigningAuth"
                            If ValueNod.HasChildNodes Then
                                ' Same row-growth rule for the signing-authority sheet, using
                                ' RCount4.
                                If RCount4 < sprITR2SchFAE_Sheet1.RowCount = False Then sprITR2SchFAE_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 0).Text = chkNode.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 1).Text = chkNode.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 2).Text = chkNode.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 3).Text = chkNode.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                ' Only the peak balance is stored as a number in
                                                ' this group. The later income and amount fields are
                                                ' kept as raw text.
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 4).Value = Val(chkNode.InnerText)
                                            Case "IncAccuredTaxFlag"
                                                ' Only an exact "Y" gives "Yes". Every other value,
                                                ' including "y", blank or missing text, writes "No".
                                                If chkNode.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(RCount4, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(RCount4, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                ' Income accrued and the offered amount are copied
                                                ' as text without Val, so any non-numeric content is
                                                ' kept as it stands.
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 6).Text = chkNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 7).Text = chkNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 8).Text = chkNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(RCount4, 9).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next signing-authority row.
                                RCount4 = RCount4 + 1
                            End If
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If ValueNod.HasChildNodes Then
                                ' Same row-growth rule for the trust sheet, using RCount5.
                                If RCount5 < sprITR2SchFAF_Sheet1.RowCount = False Then sprITR2SchFAF_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 1).Text = chkNode.InnerText
                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 2).Text = chkNode.InnerText
                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 3).Text = chkNode.InnerText
                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 4).Text = chkNode.InnerText
                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 5).Text = chkNode.InnerText
                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 6).Text = chkNode.InnerText
                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 7).Text = chkNode.InnerText
                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 8).Text = chkNode.InnerText
                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 9).Text = chkNode.InnerText
                                            Case "DateHeld"
                                                ' This date is copied as raw text, not reformatted,
                                                ' so it keeps whatever format the XML uses.
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 10).Text = chkNode.InnerText
                                            Case "IncDrvTaxFlag"
                                                ' Only exact "Y" or "N" change the cell. Any other
                                                ' value leaves column 11 as it was, unlike the
                                                ' signing-authority flag, which defaults to "No".
                                                If chkNode.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(RCount5, 11).Text = "Yes"
                                                ElseIf chkNode.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(RCount5, 11).Text = "No"
                                                End If
                                            Case "IncDrvFromTrust"
                                                ' Trust income and offered amounts are copied as
                                                ' text, not numeric values.
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 12).Text = chkNode.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 13).Text = chkNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 14).Text = chkNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(RCount5, 15).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next trust row.
                                RCount5 = RCount5 + 1
                            End If

                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If ValueNod.HasChildNodes Then
                                ' Same row-growth rule for the other-income sheet, using RCount6.
                                If RCount6 < sprITR2SchFAG_Sheet1.RowCount = False Then sprITR2SchFAG_Sheet1.RowCount += 1
                                For j As Integer = 0 To ValueNod.ChildNodes.Count - 1
                                    Dim chkNode As XmlNode
                                    chkNode = ValueNod.ChildNodes(j)
                                    If Not chkNode Is Nothing Then
                                        Select Case chkNode.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 0).Text = chkNode.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 1).Text = chkNode.InnerText
                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 2).Text = chkNode.InnerText
                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 3).Text = chkNode.InnerText
                                            Case "IncDerived"
                                                ' Derived income is stored as text here, not parsed
                                                ' with Val.
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 4).Text = chkNode.InnerText
                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 5).Text = chkNode.InnerText
                                            Case "IncDrvTaxFlag"
                                                ' Only exact "Y" or "N" set column 6. Other values
                                                ' leave the cell as it was.
                                                If chkNode.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(RCount6, 6).Text = "Yes"
                                                ElseIf chkNode.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(RCount6, 6).Text = "No"
                                                End If
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 7).Text = chkNode.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 8).Text = chkNode.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(RCount6, 9).Text = chkNode.InnerText
                                        End Select
                                    End If
                                Next
                                ' Moves to the next other-income row. When the root's children are
                                ' used up, each counter equals the number of rows filled in its
                                ' sheet.
                                RCount6 = RCount6 + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
