' Loads the ScheduleFA element of an already parsed XML document into seven grid sheets on this
' form. ImportScheduleFA finds that element and walks its direct children. It sends each child, by
' its name with strVar removed, to one sheet, one record per grid row. Each known field element
' goes into a fixed column of that row. The method needs the form's XmlDoc, nsmgr and strVar
' members to be set and the sheets to exist before it runs. It only ever adds rows, and runtime
' errors are swallowed, so a bad value leaves its cell unchanged while the import goes on.
Imports System.Windows.Forms
Imports System.Data.Odbc
Imports System.Math
Imports System.Xml

Partial Public Class frmITR516
    Inherits System.Windows.Forms.Form
    ''' <summary>
    ''' Copies ScheduleFA records into the grids in document order. Each section keeps its own row
    ''' counter starting at zero, so the n-th record of a given kind lands in row n-1 of its sheet
    ''' however records of other kinds are interleaved. Rows are written in place from row 0. An
    ''' existing row is overwritten only for the fields a record carries, so earlier sheet content
    ''' is neither cleared nor shifted.
    ''' </summary>
    Private Sub ImportScheduleFA()
        ' A runtime error, such as CDate failing on text it cannot parse, makes execution resume
        ' at the next statement. The failing assignment is skipped and the rest of the record
        ' still imports. The caller gets no signal that anything was dropped.
        On Error Resume Next
        Dim nChld As XmlNode
        Dim nGChld As XmlNode
        Dim i As Integer
        ' There is one counter per target sheet: rowA for sprSchITR2FAA_Sheet1 through rowG for
        ' sprITR2SchFAG_Sheet1. Each holds the next row index to write in its sheet, which equals
        ' the number of records of that kind imported so far.
        Dim rowA As Integer
        Dim rowB As Integer
        Dim rowC As Integer
        Dim rowD As Integer
        Dim rowE As Integer
        Dim rowF As Integer
        Dim rowG As Integer
        ' Holds the ownership or interest code while it is mapped to display text. Four sections
        ' reuse it, and each use first assigns the current record's InnerText, so no value leaks
        ' from one record into the next.
        Dim CountryZone As String = ""

        i = 0
        rowA = 0
        rowB = 0
        rowC = 0
        rowD = 0
        rowE = 0
        rowF = 0
        rowG = 0
        '//////////////////Schedule FA//////////////////////////////
        nChld = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFA", nsmgr)
        ' SelectSingleNode with a leading // searches the whole document and returns the first
        ' matching ScheduleFA element, resolved through nsmgr. If no element matches, the method
        ' returns before touching any sheet. If the document holds several matches, only the first
        ' is imported.
        If nChld Is Nothing Then
            Exit Sub
        End If

        ' Only direct children of ScheduleFA are examined, and each one is a record. A child whose
        ' name matches none of the seven cases below, such as a text or comment node, falls
        ' through the Select Case and consumes no row.
        If nChld.HasChildNodes = True Then
            For i = 0 To nChld.ChildNodes.Count - 1

                ' The For bound is evaluated once on entry and this loop does not modify the
                ' document, so indexing ChildNodes(i) stays within range.
                nGChld = nChld.ChildNodes(i)

                If nGChld IsNot Nothing Then
                    ' Every occurrence of strVar is removed from the element name before
                    ' comparing, so a prefixed name reduces to the bare names used in the cases
                    ' below.
                    Select Case nGChld.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"

                            ' A record element with no children is skipped and does not advance
                            ' rowA. A record with children advances rowA after its fields are
                            ' read, even if none of them matched a known name. In that case the
                            ' row keeps whatever it held before.
                            If nGChld.HasChildNodes = True Then
                                ' The sheet grows by one row only when the counter has reached the
                                ' current RowCount. Example: with a sheet created with 2 rows, the
                                ' first two bank records go into rows 0 and 1 without growth. The
                                ' third finds rowA = 2 >= 2, so RowCount becomes 3 and the record
                                ' goes into row 2.
                                If rowA >= sprSchITR2FAA_Sheet1.RowCount Then
                                    sprSchITR2FAA_Sheet1.RowCount += 1
                                End If
                                ' Only the record's direct children are matched as fields.
                                ' InnerText of a field returns all text beneath it, so any nested
                                ' markup is flattened into one string.
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        ' Each recognised field writes one fixed column of the
                                        ' current row. Field order inside the record does not
                                        ' matter. If a field appears twice in the same record, the
                                        ' later one overwrites the earlier.
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 0).Text = nRec.InnerText
                                            Case "CountryCode"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 1).Text = nRec.InnerText
                                            Case "Bankname"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 2).Text = nRec.InnerText

                                            Case "AddressOfBank"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 3).Text = nRec.InnerText
                                            Case "NameAsInAccount"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 4).Text = nRec.InnerText
                                            Case "OwnerStatus"
                                                ' OWNER, BENEFICIAL_OWNER and BENIFICIARY are turned
                                                ' into display text. Any other value is written to
                                                ' column 5 exactly as it appears in the XML.
                                                CountryZone = nRec.InnerText
                                                If CountryZone = "OWNER" Then
                                                    CountryZone = "Owner"
                                                ElseIf CountryZone = "BENEFICIAL_OWNER" Then
                                                    CountryZone = "Benificial owner"
                                                ElseIf CountryZone = "BENIFICIARY" Then
                                                    CountryZone = "Benificiary"
                                                End If
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 5).Text = CountryZone
                                            Case "ForeignAccountNumber"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 6).Text = nRec.InnerText
                                            Case "AccOpenDate"
                                                ' IsDate checks the text before CDate converts it,
                                                ' so an unparsable value leaves column 7 untouched
                                                ' without raising an error. A value that CDate reads
                                                ' as 1 April 2016 is written as 01/04/2016.
                                                If IsDate(nRec.InnerText) = True Then
                                                    sprSchITR2FAA_Sheet1.Cells(rowA, 7).Text = Format(CDate(nRec.InnerText), "dd/MM/yyyy")
                                                End If
                                            Case "PeakBalanceDuringYear"
                                                ' Amounts go into Value rather than Text and pass
                                                ' through Val, which reads only the leading number.
                                                ' For example, 250000.75 gives 250000.75, while
                                                ' 1,50,000 gives 1 because Val stops at the comma.
                                                ' Non-numeric text gives 0 rather than an error.
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 8).Value = Val(nRec.InnerText)
                                            Case "IntrstAccured"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 9).Value = Val(nRec.InnerText)
                                            Case "IntrstTaxAmt"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 10).Value = Val(nRec.InnerText)
                                            Case "IntrstTaxSch"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 11).Text = nRec.InnerText
                                            Case "IntrstTaxSchNo"
                                                sprSchITR2FAA_Sheet1.Cells(rowA, 12).Text = nRec.InnerText
                                        End Select
                                    End If
                                Next
                                ' rowA advances here, after all of the record's fields are read,
                                ' which keeps every field of one record on the same row. Moving
                                ' this step inside the field loop would spread one record over
                                ' several rows.
                                rowA = rowA + 1
                            End If
                        Case "DetailsFinancialInterest"

                            If nGChld.HasChildNodes = True Then
                                ' This uses the same grow-on-demand rule as the bank sheet, driven
                                ' by rowB for the financial interest sheet.
                                If rowB >= sprITR2SchFAB_Sheet1.RowCount Then
                                    sprITR2SchFAB_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 0).Text = nRec.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 1).Text = nRec.InnerText
                                            Case "NatureOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 2).Text = nRec.InnerText
                                            Case "NameOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 3).Text = nRec.InnerText
                                            Case "AddressOfEntity"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 4).Text = nRec.InnerText
                                            Case "NatureOfInt"
                                                ' DIRECT maps to Direct, and the two beneficial
                                                ' codes map as in the bank section. Unmapped codes
                                                ' pass through unchanged into column 5.
                                                CountryZone = nRec.InnerText
                                                If CountryZone = "DIRECT" Then
                                                    CountryZone = "Direct"
                                                ElseIf CountryZone = "BENEFICIAL_OWNER" Then
                                                    CountryZone = "Benificial owner"
                                                ElseIf CountryZone = "BENIFICIARY" Then
                                                    CountryZone = "Benificiary"
                                                End If
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 5).Text = CountryZone
                                            Case "DateHeld"
                                                ' This date has no IsDate check, unlike AccOpenDate.
                                                ' If CDate cannot parse the text, On Error Resume
                                                ' Next absorbs the error and column 6 keeps its
                                                ' previous content.
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 6).Text = Format(CDate(nRec.InnerText), "dd/MM/yyyy")

                                            Case "TotalInvestment"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 7).Value = Val(nRec.InnerText)

                                            Case "IncFromInt"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 8).Value = Val(nRec.InnerText)

                                            Case "NatureOfInc"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 9).Text = nRec.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 10).Value = Val(nRec.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 11).Text = nRec.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAB_Sheet1.Cells(rowB, 12).Text = nRec.InnerText

                                        End Select
                                    End If
                                Next
                                ' rowB advances once per record that has children, so each record
                                ' stays on its own row.
                                rowB = rowB + 1
                            End If
                        Case "DetailsImmovableProperty"

                            If nGChld.HasChildNodes = True Then
                                ' rowC follows the same rule for the immovable property sheet.
                                If rowC >= sprITR2SchFAC_Sheet1.RowCount Then
                                    sprITR2SchFAC_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")

                                            Case "CountryName"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 0).Text = nRec.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 1).Text = nRec.InnerText
                                            Case "AddressOfProperty"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 2).Text = nRec.InnerText
                                            Case "Ownership"
                                                ' This is the same ownership mapping as OwnerStatus
                                                ' in the bank section, written to column 3 of this
                                                ' sheet.
                                                CountryZone = nRec.InnerText
                                                If CountryZone = "OWNER" Then
                                                    CountryZone = "Owner"
                                                ElseIf CountryZone = "BENEFICIAL_OWNER" Then
                                                    CountryZone = "Benificial owner"
                                                ElseIf CountryZone = "BENIFICIARY" Then
                                                    CountryZone = "Benificiary"
                                                End If
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 3).Text = CountryZone
                                            Case "DateOfAcq"
                                                ' There is no IsDate guard, so a failing CDate
                                                ' leaves column 4 as it was.
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 4).Text = Format(CDate(nRec.InnerText), "dd/MM/yyyy")

                                            Case "TotalInvestment"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 5).Value = Val(nRec.InnerText)

                                            Case "IncDrvProperty"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 6).Value = Val(nRec.InnerText)

                                            Case "NatureOfInc"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 7).Text = nRec.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 8).Value = Val(nRec.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 9).Text = nRec.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAC_Sheet1.Cells(rowC, 10).Text = nRec.InnerText

                                        End Select
                                    End If
                                Next
                                rowC = rowC + 1
                            End If
                        Case "DetailsOthAssets"

                            If nGChld.HasChildNodes = True Then
                                ' rowD follows the same grow-on-demand rule for the other-assets
                                ' sheet.
                                If rowD >= sprITR2SchFAD_Sheet1.RowCount Then
                                    sprITR2SchFAD_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 0).Text = nRec.InnerText
                                            Case "CountryCode"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 1).Text = nRec.InnerText
                                            Case "NatureOfAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 2).Text = nRec.InnerText
                                            Case "Ownership"
                                                CountryZone = nRec.InnerText
                                                If CountryZone = "OWNER" Then
                                                    CountryZone = "Owner"
                                                ElseIf CountryZone = "BENEFICIAL_OWNER" Then
                                                    CountryZone = "Benificial owner"
                                                ElseIf CountryZone = "BENIFICIARY" Then
                                                    CountryZone = "Benificiary"
                                                End If
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 3).Text = CountryZone

                                            Case "DateOfAcq"
                                                ' This date is converted without an IsDate check. An
                                                ' unparsable value is skipped through On Error
                                                ' Resume Next, and column 4 keeps its earlier
                                                ' content.
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 4).Text = Format(CDate(nRec.InnerText), "dd/MM/yyyy")
                                            Case "TotalInvestment"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 5).Value = Val(nRec.InnerText)
                                            Case "IncDrvAsset"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 6).Value = Val(nRec.InnerText)
                                            Case "NatureOfInc"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 7).Text = nRec.InnerText
                                            Case "IncTaxAmt"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 8).Value = Val(nRec.InnerText)
                                            Case "IncTaxSch"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 9).Text = nRec.InnerText
                                            Case "IncTaxSchNo"
                                                sprITR2SchFAD_Sheet1.Cells(rowD, 10).Text = nRec.InnerText
                                        End Select
                                    End If
                                Next
                                ' rowD counts other-asset records. It is independent of rowC even
                                ' though both sheets share the same column layout from Ownership
                                ' onward.
                                rowD = rowD + 1
                            End If
                        Case "DetailsOfAccntsHvngSigningAuth"

                            If nGChld.HasChildNodes = True Then
                                ' rowE drives the signing-authority sheet. Its first column holds
                                ' the institution name, because the sheet has no country columns.
                                If rowE >= sprITR2SchFAE_Sheet1.RowCount Then
                                    sprITR2SchFAE_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "NameOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 0).Text = nRec.InnerText
                                            Case "AddressOfInstitution"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 1).Text = nRec.InnerText
                                            Case "NameMentionedInAccnt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 2).Text = nRec.InnerText
                                            Case "InstitutionAccountNumber"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 3).Text = nRec.InnerText
                                            Case "PeakBalanceOrInvestment"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 4).Value = Val(nRec.InnerText)
                                            Case "IncAccuredTaxFlag"
                                                ' Any flag other than Y, including N or an
                                                ' unexpected code, is shown as No. Column 5 is
                                                ' therefore set whenever this element is present.
                                                If nRec.InnerText = "Y" Then
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "Yes"
                                                Else
                                                    sprITR2SchFAE_Sheet1.Cells(rowE, 5).Text = "No"
                                                End If
                                            Case "IncAccuredInAcc"
                                                ' IncAccuredInAcc and IncOfferedAmt are stored as
                                                ' raw text rather than through Val. Their cells keep
                                                ' the exact string from the XML, separators
                                                ' included, and are not numeric values.
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 6).Text = nRec.InnerText
                                            Case "IncOfferedAmt"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 7).Text = nRec.InnerText
                                            Case "IncOfferedSch"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 8).Text = nRec.InnerText
                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAE_Sheet1.Cells(rowE, 9).Text = nRec.InnerText
                                        End Select
                                    End If
                                Next
                                ' rowE advances once per signing-authority record that has
                                ' children.
                                rowE = rowE + 1
                            End If
                        Case "DetailsOfTrustOutIndiaTrustee"

                            If nGChld.HasChildNodes = True Then
                                ' rowF follows the same grow-on-demand rule for the trust sheet.
                                If rowF >= sprITR2SchFAF_Sheet1.RowCount Then
                                    sprITR2SchFAF_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 0).Text = nRec.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 1).Text = nRec.InnerText

                                            Case "NameOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 2).Text = nRec.InnerText

                                            Case "AddressOfTrust"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 3).Text = nRec.InnerText

                                            Case "NameOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 4).Text = nRec.InnerText

                                            Case "AddressOfOtherTrustees"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 5).Text = nRec.InnerText

                                            Case "NameOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 6).Text = nRec.InnerText

                                            Case "AddressOfSettlor"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 7).Text = nRec.InnerText

                                            Case "NameOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 8).Text = nRec.InnerText

                                            Case "AddressOfBeneficiaries"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 9).Text = nRec.InnerText

                                            Case "DateHeld"
                                                ' DateHeld is copied as raw text, without CDate or
                                                ' reformatting. It shows in whatever form the XML
                                                ' carries, unlike the dd/MM/yyyy dates in the
                                                ' earlier sheets.
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 10).Text = nRec.InnerText

                                            Case "IncDrvTaxFlag"
                                                ' Only Y and N are mapped here. Any other value
                                                ' writes nothing and leaves column 11 as it was,
                                                ' whereas the signing-authority sheet turns anything
                                                ' that is not Y into No.
                                                If nRec.InnerText = "Y" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "Yes"
                                                ElseIf nRec.InnerText = "N" Then
                                                    sprITR2SchFAF_Sheet1.Cells(rowF, 11).Text = "No"
                                                End If

                                            Case "IncDrvFromTrust"
                                                ' The derived and offered income amounts in this
                                                ' sheet are stored as text, not converted with Val.
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 12).Text = nRec.InnerText

                                            Case "IncOfferedAmt"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 13).Text = nRec.InnerText

                                            Case "IncOfferedSch"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 14).Text = nRec.InnerText

                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAF_Sheet1.Cells(rowF, 15).Text = nRec.InnerText

                                        End Select
                                    End If
                                Next
                                ' rowF advances once per trust record that has children.
                                rowF = rowF + 1
                            End If
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If nGChld.HasChildNodes = True Then
                                ' rowG follows the same grow-on-demand rule for the other-sources
                                ' income sheet.
                                If rowG >= sprITR2SchFAG_Sheet1.RowCount Then
                                    sprITR2SchFAG_Sheet1.RowCount += 1
                                End If
                                For j As Integer = 0 To nGChld.ChildNodes.Count - 1
                                    Dim nRec As XmlNode = nGChld.ChildNodes(j)
                                    If nRec IsNot Nothing Then
                                        Select Case nRec.Name.Replace(strVar, "")
                                            Case "CountryName"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 0).Text = nRec.InnerText

                                            Case "CountryCode"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 1).Text = nRec.InnerText

                                            Case "NameOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 2).Text = nRec.InnerText

                                            Case "AddressOfPerson"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 3).Text = nRec.InnerText

                                            Case "IncDerived"
                                                ' IncDerived is kept as text rather than converted
                                                ' with Val, so the cell shows the XML string
                                                ' unchanged.
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 4).Text = nRec.InnerText

                                            Case "NatureOfInc"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 5).Text = nRec.InnerText

                                            Case "IncDrvTaxFlag"
                                                ' As in the trust sheet, only Y and N are mapped.
                                                ' Other values leave column 6 untouched.
                                                If nRec.InnerText = "Y" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "Yes"
                                                ElseIf nRec.InnerText = "N" Then
                                                    sprITR2SchFAG_Sheet1.Cells(rowG, 6).Text = "No"
                                                End If

                                            Case "IncOfferedAmt"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 7).Text = nRec.InnerText

                                            Case "IncOfferedSch"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 8).Text = nRec.InnerText

                                            Case "IncOfferedSchNo"
                                                sprITR2SchFAG_Sheet1.Cells(rowG, 9).Text = nRec.InnerText
                                        End Select
                                    End If
                                Next
                                ' rowG counts the other-source records imported. Like the other
                                ' six counters, it is local and starts at zero, so a second call
                                ' to this method writes again from row 0 and overwrites rows
                                ' filled by the first call.
                                rowG = rowG + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub
End Class
