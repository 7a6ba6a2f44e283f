' Loads the foreign-asset schedule of an XML return into seven spreadsheet grids on the form. The
' import method finds the first element that matches the given prefix and root name, walks its
' direct children, and routes each record by its element name (with the prefix stripped) to one
' sheet. A separate row counter per sheet makes the records of each kind fill rows 0, 1, 2 in
' document order. Inside a record, each child element name picks a fixed column: codes become
' display text, dates are reformatted and amounts are parsed with Val. On Error Resume Next
' swallows errors statement by statement, so a bad value leaves its cell unchanged and the import
' carries on.
Imports Microsoft.Office.Interop
Imports System.Xml
Imports System.Xml.XPath
Imports Syncfusion.DocIO.DLS
Imports FarPoint.Win.Spread
Imports FarPoint.Win.Spread.CellType
Imports VB = Microsoft.VisualBasic
Imports System.Xml.Serialization
Imports System.Data.OleDb
Imports System.Windows.Forms
Imports System.Drawing.Printing
Imports System.Drawing
Imports System.Drawing.Drawing2D
Imports System.Drawing.Imaging

Partial Public Class frmITR2
    Inherits System.Windows.Forms.Form

#Region "Import"
    ''' <summary>
    ''' Fills the grids from the XML. The caller supplies the namespace manager and the prefix text,
    ''' and both the XPath query and every Replace call use that prefix. So strVar must be the exact
    ''' text that comes before the local element names, or no Case will match and nothing is filled.
    ''' For instance, with strVar "p:" an element named "p:CountryName" reduces to "CountryName".
    ''' Replace removes the text wherever it appears in a name, not only at the start.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As Xml.XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Each failing statement below is skipped and execution resumes with the next one. A
        ' malformed date in CDate leaves that cell holding whatever it had before. A failed XPath
        ' query, such as one with a prefix unknown to nsmgr, leaves nod as Nothing, and the next
        ' check turns that into a silent exit.
        On Error Resume Next
        Dim nod As XmlNode
        ' SelectSingleNode returns only the first match in document order anywhere in the tree, so
        ' a second schedule element of the same name is ignored.
        nod = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If nod Is Nothing Then Exit Sub

        ' Only direct children of the root are treated as records; if the root has no children,
        ' nothing is read and no sheet is touched.
        If nod.HasChildNodes = True Then
            Dim NodeType As XmlNode
            ' One row counter per target sheet. Each starts at 0, so imported records overwrite
            ' rows from the top, and rows past the last imported record are left as they were.
            Dim iFARowCnt As Integer = 0
            Dim iFBRowCnt As Integer = 0
            Dim iFCRowCnt As Integer = 0
            Dim iFDRowCnt As Integer = 0
            Dim iFERowCnt As Integer = 0
            Dim iFFRowCnt As Integer = 0
            Dim iFGRowCnt As Integer = 0
            ' Shared scratch value for the ownership and interest codes of all sections. Each case
            ' assigns it before use, so no value carries over between records or sections.
            Dim strOwnerStatus As String = ""
            ' Children are visited by index in document order, which fixes the row order in each
            ' sheet.
            For jCnt As Integer = 0 To nod.ChildNodes.Count - 1
                NodeType = nod.ChildNodes(jCnt)
                If NodeType Is Nothing Then Continue For
                ' Records are routed by name with the prefix removed. Names with no Case here,
                ' such as comment nodes ("#comment"), are passed over and advance no counter.
                Select Case NodeType.Name.Replace(strVar, "")
                    Case "DetailsForiegnBank"
                        ' A record takes a row only if it has children. A record holding only text
                        ' still has a text child, so it takes a row that stays blank.
                        If NodeType.HasChildNodes = True Then
                            ' Grows the sheet by exactly one row when the counter reaches the
                            ' current row count. One is enough because the counter rises by at
                            ' most one per record. For example, with one existing row and three
                            ' records, record 1 uses row 0, record 2 raises RowCount to 2 and
                            ' record 3 raises it to 3.
                            If iFARowCnt >= sprSchITR2FAA_Sheet1.RowCount Then
                                sprSchITR2FAA_Sheet1.RowCount = sprSchITR2FAA_Sheet1.RowCount + 1
                            End If
                            For jfACnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFGTypeCol As XmlNode
                                nodFGTypeCol = NodeType.ChildNodes(jfACnt)
                                If nodFGTypeCol Is Nothing Then Continue For
                                ' Each field element writes one fixed column, and these indices
                                ' must track the sheet's layout; ZipCode and IBANSWIFTCode sit
                                ' after the other columns at 13 and 14. A field repeated within
                                ' one record overwrites the same cell, so the last one wins.
                                Select Case nodFGTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 0).Text = nodFGTypeCol.InnerText
                                    Case "CountryCode"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 1).Text = nodFGTypeCol.InnerText
                                    Case "ZipCode"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 13).Text = nodFGTypeCol.InnerText
                                    Case "Bankname"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 2).Text = nodFGTypeCol.InnerText
                                    Case "AddressOfBank"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 3).Text = nodFGTypeCol.InnerText
                                    Case "NameAsInAccount"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 4).Text = nodFGTypeCol.InnerText
                                    Case "IBANSWIFTCode"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 14).Text = nodFGTypeCol.InnerText
                                    Case "OwnerStatus"
                                        strOwnerStatus = nodFGTypeCol.InnerText
                                        ' Known codes become display text; any other value,
                                        ' including an empty one, is written unchanged.
                                        If strOwnerStatus = "OWNER" Then
                                            strOwnerStatus = "Owner"
                                        ElseIf strOwnerStatus = "BENEFICIAL_OWNER" Then
                                            strOwnerStatus = "Beneficial owner"
                                        ElseIf strOwnerStatus = "BENIFICIARY" Then
                                            strOwnerStatus = "Beneficiary"
                                        End If
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 5).Text = strOwnerStatus
                                    Case "ForeignAccountNumber"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 6).Text = nodFGTypeCol.InnerText
                                    Case "AccOpenDate"
                                        ' CDate parses the text using the current culture, and
                                        ' Format writes it day first, so an ISO value in
                                        ' yyyy-MM-dd form comes out as dd/MM/yyyy. The '/' in the
                                        ' pattern is rendered with the culture's date separator.
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 7).Text = Format(CDate(nodFGTypeCol.InnerText), "dd/MM/yyyy")
                                    Case "PeakBalanceDuringYear"
                                        ' Val reads only the leading numeric part and ignores
                                        ' spaces. So "1500.50" gives 1500.5, "1,500" gives 1, and
                                        ' non-numeric or empty text gives 0. The cell stores a
                                        ' number, not text.
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 8).Value = Val(nodFGTypeCol.InnerText)
                                    Case "IntrstAccured"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 9).Value = Val(nodFGTypeCol.InnerText)
                                    Case "IntrstTaxAmt"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 10).Value = Val(nodFGTypeCol.InnerText)
                                    Case "IntrstTaxSch"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 11).Text = nodFGTypeCol.InnerText
                                    Case "IntrstTaxSchNo"
                                        sprSchITR2FAA_Sheet1.Cells(iFARowCnt, 12).Text = nodFGTypeCol.InnerText
                                End Select
                            Next jfACnt
                            ' Advanced after all the record's fields are written, so the next bank
                            ' record goes to the following row.
                            iFARowCnt = iFARowCnt + 1
                        End If
                    ' Same pattern as the bank section, on the financial-interest sheet with its
                    ' own counter; here ZipCode is column 13.
                    Case "DetailsFinancialInterest"
                        If NodeType.HasChildNodes = True Then
                            If iFBRowCnt >= sprITR2SchFAB_Sheet1.RowCount Then
                                sprITR2SchFAB_Sheet1.RowCount = sprITR2SchFAB_Sheet1.RowCount + 1
                            End If
                            For jfBCnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFBTypeCol As XmlNode
                                nodFBTypeCol = NodeType.ChildNodes(jfBCnt)
                                If nodFBTypeCol Is Nothing Then Continue For
                                Select Case nodFBTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 0).Text = nodFBTypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 1).Text = nodFBTypeCol.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 13).Text = nodFBTypeCol.InnerText
                                    Case "NatureOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 2).Text = nodFBTypeCol.InnerText
                                    Case "NameOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 3).Text = nodFBTypeCol.InnerText
                                    Case "AddressOfEntity"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 4).Text = nodFBTypeCol.InnerText
                                    Case "NatureOfInt"
                                        ' Interest codes map like the bank ownership codes, except
                                        ' that "DIRECT" takes the place of "OWNER" and the display
                                        ' texts use the spellings shown here. Unlisted codes pass
                                        ' through as they are.
                                        strOwnerStatus = nodFBTypeCol.InnerText
                                        If strOwnerStatus = "DIRECT" Then
                                            strOwnerStatus = "Direct"
                                        ElseIf strOwnerStatus = "BENEFICIAL_OWNER" Then
                                            strOwnerStatus = "Benificial owner"
                                        ElseIf strOwnerStatus = "BENIFICIARY" Then
                                            strOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 5).Text = strOwnerStatus
                                    Case "DateHeld"
                                        ' Reformatted to dd/MM/yyyy as in the bank section; an
                                        ' unparsable value leaves the cell untouched.
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 6).Text = Format(CDate(nodFBTypeCol.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"

                                        ' This amount, the income below and the tax amount all go
                                        ' in as numbers through Val, so non-numeric text becomes
                                        ' 0.
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 7).Value = Val(nodFBTypeCol.InnerText)
                                    Case "IncFromInt"

                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 8).Value = Val(nodFBTypeCol.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 9).Text = nodFBTypeCol.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 10).Value = Val(nodFBTypeCol.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 11).Text = nodFBTypeCol.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAB_Sheet1.Cells(iFBRowCnt, 12).Text = nodFBTypeCol.InnerText
                                End Select
                            Next
                            iFBRowCnt = iFBRowCnt + 1
                        End If
                    ' Immovable-property records follow the same rules, with no entity fields and
                    ' ZipCode moved to the last column, 11.
                    Case "DetailsImmovableProperty"
                        If NodeType.HasChildNodes = True Then
                            If iFCRowCnt >= sprITR2SchFAC_Sheet1.RowCount Then
                                sprITR2SchFAC_Sheet1.RowCount = sprITR2SchFAC_Sheet1.RowCount + 1
                            End If
                            For jfCCnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFCTypeCol As XmlNode
                                nodFCTypeCol = NodeType.ChildNodes(jfCCnt)
                                If nodFCTypeCol Is Nothing Then Continue For
                                Select Case nodFCTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 0).Text = nodFCTypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 1).Text = nodFCTypeCol.InnerText
                                    Case "AddressOfProperty"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 2).Text = nodFCTypeCol.InnerText
                                    Case "Ownership"
                                        ' Ownership codes map as in the financial-interest
                                        ' section, and unlisted codes pass through.
                                        strOwnerStatus = nodFCTypeCol.InnerText
                                        If strOwnerStatus = "OWNER" Then
                                            strOwnerStatus = "Owner"
                                        ElseIf strOwnerStatus = "BENEFICIAL_OWNER" Then
                                            strOwnerStatus = "Benificial owner"
                                        ElseIf strOwnerStatus = "BENIFICIARY" Then
                                            strOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 3).Text = strOwnerStatus
                                    Case "DateOfAcq"
                                        ' Date reformatted as in the other sections; if parsing
                                        ' fails, the previous cell content stays.
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 4).Text = Format(CDate(nodFCTypeCol.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"

                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 5).Value = Val(nodFCTypeCol.InnerText)
                                    Case "IncDrvProperty"

                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 6).Value = Val(nodFCTypeCol.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 7).Text = nodFCTypeCol.InnerText
                                    Case "IncTaxAmt"
                                        ' Tax amount parsed with Val like the investment and
                                        ' income figures above.
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 8).Value = Val(nodFCTypeCol.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 9).Text = nodFCTypeCol.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 10).Text = nodFCTypeCol.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAC_Sheet1.Cells(iFCRowCnt, 11).Text = nodFCTypeCol.InnerText
                                End Select
                            Next
                            iFCRowCnt = iFCRowCnt + 1
                        End If
                    ' Other-asset records mirror the property layout column for column, except
                    ' that NatureOfAsset takes column 2 and the derived income comes from
                    ' IncDrvAsset.
                    Case "DetailsOthAssets"
                        If NodeType.HasChildNodes = True Then
                            If iFDRowCnt >= sprITR2SchFAD_Sheet1.RowCount Then
                                sprITR2SchFAD_Sheet1.RowCount = sprITR2SchFAD_Sheet1.RowCount + 1
                            End If
                            For jfDCnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFDTypeCol As XmlNode
                                nodFDTypeCol = NodeType.ChildNodes(jfDCnt)
                                If nodFDTypeCol Is Nothing Then Continue For
                                Select Case nodFDTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 0).Text = nodFDTypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 1).Text = nodFDTypeCol.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 11).Text = nodFDTypeCol.InnerText
                                    Case "NatureOfAsset"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 2).Text = nodFDTypeCol.InnerText
                                    Case "Ownership"
                                        strOwnerStatus = nodFDTypeCol.InnerText
                                        If strOwnerStatus = "OWNER" Then
                                            strOwnerStatus = "Owner"
                                        ElseIf strOwnerStatus = "BENEFICIAL_OWNER" Then
                                            strOwnerStatus = "Benificial owner"
                                        ElseIf strOwnerStatus = "BENIFICIARY" Then
                                            strOwnerStatus = "Benificiary"
                                        End If
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 3).Text = strOwnerStatus
                                    Case "DateOfAcq"
                                        ' Same date handling as above; a failed CDate leaves the
                                        ' cell as it was.
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 4).Text = Format(CDate(nodFDTypeCol.InnerText), "dd/MM/yyyy")
                                    Case "TotalInvestment"

                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 5).Value = Val(nodFDTypeCol.InnerText)
                                    Case "IncDrvAsset"

                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 6).Value = Val(nodFDTypeCol.InnerText)
                                    Case "NatureOfInc"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 7).Text = nodFDTypeCol.InnerText
                                    Case "IncTaxAmt"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 8).Value = Val(nodFDTypeCol.InnerText)
                                    Case "IncTaxSch"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 9).Text = nodFDTypeCol.InnerText
                                    Case "IncTaxSchNo"
                                        sprITR2SchFAD_Sheet1.Cells(iFDRowCnt, 10).Text = nodFDTypeCol.InnerText
                                End Select
                            Next
                            iFDRowCnt = iFDRowCnt + 1
                        End If
                    ' Signing-authority records start with the institution rather than the
                    ' country, so the country name, country code and ZipCode sit at columns 10 to
                    ' 12, after the account fields.
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If NodeType.HasChildNodes = True Then
                            If iFERowCnt >= sprITR2SchFAE_Sheet1.RowCount Then
                                sprITR2SchFAE_Sheet1.RowCount = sprITR2SchFAE_Sheet1.RowCount + 1
                            End If
                            For jfECnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFETypeCol As XmlNode
                                nodFETypeCol = NodeType.ChildNodes(jfECnt)
                                If nodFETypeCol Is Nothing Then Continue For
                                Select Case nodFETypeCol.Name.Replace(strVar, "")
                                    Case "NameOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 0).Text = nodFETypeCol.InnerText
                                    Case "AddressOfInstitution"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 1).Text = nodFETypeCol.InnerText
                                    Case "CountryName"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 10).Text = nodFETypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 11).Text = nodFETypeCol.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 12).Text = nodFETypeCol.InnerText
                                    Case "NameMentionedInAccnt"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 2).Text = nodFETypeCol.InnerText
                                    Case "InstitutionAccountNumber"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 3).Text = nodFETypeCol.InnerText
                                    Case "PeakBalanceOrInvestment"

                                        ' Peak balance is the only numeric cell in this section;
                                        ' Val turns unparsable text into 0.
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 4).Value = Val(nodFETypeCol.InnerText)
                                    Case "IncAccuredTaxFlag"
                                        ' Only an exact "Y" gives "Yes"; every other value,
                                        ' including a lowercase "y" or an empty element, is shown
                                        ' as "No".
                                        If nodFETypeCol.InnerText = "Y" Then
                                            sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 5).Text = "Yes"
                                        Else
                                            sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 5).Text = "No"
                                        End If

                                    Case "IncAccuredInAcc"
                                        ' From here on, this section's amounts are copied as text
                                        ' rather than parsed with Val, so the cells keep whatever
                                        ' the XML holds, including non-numeric text.
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 6).Text = nodFETypeCol.InnerText

                                    Case "IncOfferedAmt"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 7).Text = nodFETypeCol.InnerText

                                    Case "IncOfferedSch"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 8).Text = nodFETypeCol.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAE_Sheet1.Cells(iFERowCnt, 9).Text = nodFETypeCol.InnerText
                                End Select
                            Next
                            iFERowCnt = iFERowCnt + 1

                        End If
                    ' Trust records fill the widest row, columns 0 to 16, with ZipCode in the last
                    ' one.
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If NodeType.HasChildNodes = True Then
                            If iFFRowCnt >= sprITR2SchFAF_Sheet1.RowCount Then
                                sprITR2SchFAF_Sheet1.RowCount = sprITR2SchFAF_Sheet1.RowCount + 1
                            End If
                            For jfFCnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFFTypeCol As XmlNode
                                nodFFTypeCol = NodeType.ChildNodes(jfFCnt)
                                If nodFFTypeCol Is Nothing Then Continue For
                                Select Case nodFFTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 0).Text = nodFFTypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 1).Text = nodFFTypeCol.InnerText
                                    Case "ZipCode"
                                        ' ZipCode goes to column 16, after the offered-income
                                        ' columns 13 to 15.
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 16).Text = nodFFTypeCol.InnerText
                                    Case "NameOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 2).Text = nodFFTypeCol.InnerText
                                    Case "AddressOfTrust"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 3).Text = nodFFTypeCol.InnerText
                                    Case "NameOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 4).Text = nodFFTypeCol.InnerText
                                    Case "AddressOfOtherTrustees"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 5).Text = nodFFTypeCol.InnerText
                                    Case "NameOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 6).Text = nodFFTypeCol.InnerText
                                    Case "AddressOfSettlor"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 7).Text = nodFFTypeCol.InnerText
                                    Case "NameOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 8).Text = nodFFTypeCol.InnerText
                                    Case "AddressOfBeneficiaries"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 9).Text = nodFFTypeCol.InnerText
                                    Case "DateHeld"
                                        ' DateHeld is copied as raw text here, unlike the date
                                        ' fields of the other sections, so it appears in the XML's
                                        ' own format rather than as dd/MM/yyyy.
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 10).Text = nodFFTypeCol.InnerText
                                    Case "IncDrvTaxFlag"
                                        ' Only "Y" and "N" are mapped; any other value leaves the
                                        ' cell as it was. This differs from the signing-authority
                                        ' flag, which falls back to "No".
                                        If nodFFTypeCol.InnerText = "Y" Then
                                            sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 11).Text = "Yes"
                                        ElseIf nodFFTypeCol.InnerText = "N" Then
                                            sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 11).Text = "No"
                                        End If
                                    Case "IncDrvFromTrust"
                                        ' Income and offered amounts are stored as text, as in the
                                        ' signing-authority section.
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 12).Text = nodFFTypeCol.InnerText
                                    Case "IncOfferedAmt"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 13).Text = nodFFTypeCol.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 14).Text = nodFFTypeCol.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAF_Sheet1.Cells(iFFRowCnt, 15).Text = nodFFTypeCol.InnerText
                                End Select
                            Next
                            iFFRowCnt = iFFRowCnt + 1
                        End If
                    ' Other-source income records fill columns 0 to 10, with ZipCode last, and
                    ' keep the derived income as text.
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If NodeType.HasChildNodes = True Then
                            If iFGRowCnt >= sprITR2SchFAG_Sheet1.RowCount Then
                                sprITR2SchFAG_Sheet1.RowCount = sprITR2SchFAG_Sheet1.RowCount + 1
                            End If
                            For jfGCnt As Integer = 0 To NodeType.ChildNodes.Count - 1
                                Dim nodFGTypeCol As XmlNode
                                nodFGTypeCol = NodeType.ChildNodes(jfGCnt)
                                If nodFGTypeCol Is Nothing Then Continue For
                                Select Case nodFGTypeCol.Name.Replace(strVar, "")
                                    Case "CountryName"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 0).Text = nodFGTypeCol.InnerText
                                    Case "CountryCode"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 1).Text = nodFGTypeCol.InnerText
                                    Case "ZipCode"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 10).Text = nodFGTypeCol.InnerText
                                    Case "NameOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 2).Text = nodFGTypeCol.InnerText
                                    Case "AddressOfPerson"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 3).Text = nodFGTypeCol.InnerText
                                    Case "IncDerived"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 4).Text = nodFGTypeCol.InnerText
                                    Case "NatureOfInc"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 5).Text = nodFGTypeCol.InnerText
                                    Case "IncDrvTaxFlag"
                                        ' Same Y/N handling as the trust section: any other value
                                        ' leaves the cell unchanged.
                                        If nodFGTypeCol.InnerText = "Y" Then
                                            sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 6).Text = "Yes"
                                        ElseIf nodFGTypeCol.InnerText = "N" Then
                                            sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 6).Text = "No"
                                        End If

                                    Case "IncOfferedAmt"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 7).Text = nodFGTypeCol.InnerText
                                    Case "IncOfferedSch"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 8).Text = nodFGTypeCol.InnerText
                                    Case "IncOfferedSchNo"
                                        sprITR2SchFAG_Sheet1.Cells(iFGRowCnt, 9).Text = nodFGTypeCol.InnerText
                                End Select
                            Next
                            ' Once the outer loop ends, each counter equals the number of records
                            ' of its kind that had children.
                            iFGRowCnt = iFGRowCnt + 1
                        End If

                End Select
            Next jCnt
        End If
    End Sub
#End Region
End Class
