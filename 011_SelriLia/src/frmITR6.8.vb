' Fills seven spreadsheet grids on the form from the ScheduleFA section of an XML document. The
' one method finds that section, walks its direct children in document order, and sends each child
' to a grid chosen by its element name. Each grid keeps its own row counter, and each entry
' element fills one row. Inside an entry, leaf elements are matched by name to fixed column
' indexes. Text is copied as is, amounts go through Val, dates are reformatted, and coded values
' become display words. Rows are added only when a counter reaches the grid's current RowCount, so
' rows already in a grid are overwritten in place rather than cleared first.
Imports System.Xml

Partial Public Class frmITR6
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' strVar is put in front of every element name in the XPath and removed from each child name
    ''' before matching, so it must be the same namespace prefix the document uses, mapped in nsmgr.
    ''' For example, with strVar "p:" the query is "//p:ScheduleFA", and "p:CountryName" is matched
    ''' as "CountryName". Replace removes every occurrence of strVar in a name, not only a leading
    ''' one.
    ''' </summary>
    Private Sub ImportScheduleFA(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As System.Xml.XmlNamespaceManager)
        ' With Resume Next, any exception skips only the statement that raised it, and the import
        ' goes on. For example, a bad cell index or a failed conversion leaves that one cell
        ' untouched while the other cells and rows still load.
        On Error Resume Next
        Dim XmlParentNode As XmlNode
        Dim XmlNode As XmlNode
        Dim i As Integer
        Dim trIndex As Integer
        Dim trIndex1 As Integer
        Dim trIndex2 As Integer
        Dim trIndex3 As Integer
        Dim trIndex4 As Integer
        Dim trIndex5 As Integer
        Dim trIndex6 As Integer
        Dim TrustResidentStatus As String = ""

        ' The leading "//" searches the whole document, and SelectSingleNode returns only the
        ' first match. If ScheduleFA appears more than once, only the first one is imported.
        XmlParentNode = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFA", nsmgr)
        ' If the section is absent, the grids are left exactly as they were.
        If XmlParentNode Is Nothing Then Exit Sub
        If XmlParentNode.HasChildNodes Then
            trIndex = 0
            trIndex1 = 0
            trIndex2 = 0
            trIndex3 = 0
            trIndex4 = 0
            trIndex5 = 0
            trIndex6 = 0
            ' Only direct children of ScheduleFA are examined. Their order in the XML decides
            ' which row each entry gets in its grid, and whitespace or comment nodes fall through
            ' the Select because their names match no Case.
            For i = 0 To XmlParentNode.ChildNodes.Count - 1
                XmlNode = XmlParentNode.ChildNodes(i)
                If Not XmlNode Is Nothing Then
                    ' Each Case below follows the same pattern: one entry element becomes one grid
                    ' row, and its own counter is raised only after the row is filled. An element
                    ' name with no matching Case is ignored and uses no row in any grid.
                    Select Case XmlNode.Name.Replace(strVar, "")
                        Case "DetailsForiegnBank"
                            If XmlNode.HasChildNodes Then
                                ' The grid grows by at most one row per entry and only when
                                ' needed. For example, if the grid has 2 rows, the third bank
                                ' entry gets trIndex 2, which is >= 2, so RowCount becomes 3. The
                                ' first two entries simply overwrite rows 0 and 1.
                                If trIndex >= sprSchITR2FAA_Sheet1.RowCount Then sprSchITR2FAA_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        ' The leaf names decide the columns, not their order in
                                        ' the XML. A missing leaf leaves its cell with whatever it
                                        ' held before. A repeated leaf overwrites the same cell,
                                        ' so the last value wins.
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprSchITR2FAA_Sheet1.Cells(trIndex, 0).Text = x.InnerText
                                            Case "CountryCode" : sprSchITR2FAA_Sheet1.Cells(trIndex, 1).Text = x.InnerText
                                            Case "Bankname" : sprSchITR2FAA_Sheet1.Cells(trIndex, 2).Text = x.InnerText
                                            Case "AddressOfBank" : sprSchITR2FAA_Sheet1.Cells(trIndex, 3).Text = x.InnerText
                                            Case "NameAsInAccount" : sprSchITR2FAA_Sheet1.Cells(trIndex, 4).Text = x.InnerText
                                            ' TrustResidentStatus is shared by every section but
                                            ' is reassigned from InnerText right before each use,
                                            ' so no value carries over from one entry to the next.
                                            Case "OwnerStatus" : TrustResidentStatus = x.InnerText
                                                ' Only the three listed codes are turned into
                                                ' display words; any other code is written to the
                                                ' cell unchanged.
                                                Select Case TrustResidentStatus
                                                    Case "OWNER" : TrustResidentStatus = "Owner"
                                                    Case "BENEFICIAL_OWNER" : TrustResidentStatus = "Benificial owner"
                                                    Case "BENIFICIARY" : TrustResidentStatus = "Benificiary"
                                                End Select
                                                sprSchITR2FAA_Sheet1.Cells(trIndex, 5).Text = TrustResidentStatus
                                            Case "ForeignAccountNumber" : sprSchITR2FAA_Sheet1.Cells(trIndex, 6).Text = x.InnerText
                                            ' IsDate and CDate read the text using the current
                                            ' culture. Text that is not a date leaves the cell as
                                            ' it was. A valid date such as 2015-03-07 is shown as
                                            ' 07/03/2015.
                                            Case "AccOpenDate" : If IsDate(x.InnerText) Then sprSchITR2FAA_Sheet1.Cells(trIndex, 7).Text = CDate(x.InnerText).ToString("dd/MM/yyyy")
                                            ' Val reads only the leading numeric part of the text.
                                            ' For example, "1500.75" gives 1500.75, "12,345" gives
                                            ' 12 because Val stops at the comma, and text with no
                                            ' leading digits gives 0.
                                            Case "PeakBalanceDuringYear" : sprSchITR2FAA_Sheet1.Cells(trIndex, 8).Value = Val(x.InnerText)
                                            Case "IntrstAccured" : sprSchITR2FAA_Sheet1.Cells(trIndex, 9).Value = Val(x.InnerText)
                                            Case "IntrstTaxAmt" : sprSchITR2FAA_Sheet1.Cells(trIndex, 10).Value = Val(x.InnerText)
                                            Case "IntrstTaxSch" : sprSchITR2FAA_Sheet1.Cells(trIndex, 11).Text = x.InnerText
                                            Case "IntrstTaxSchNo" : sprSchITR2FAA_Sheet1.Cells(trIndex, 12).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                ' The counter moves on only after an entry that has children, so
                                ' an empty DetailsForiegnBank element takes no row.
                                trIndex = trIndex + 1
                            End If
                        Case "DetailsFinancialInterest"
                            If XmlNode.HasChildNodes Then
                                ' This counter and grid are separate from the bank grid. Bank and
                                ' financial-interest entries can be mixed in any order without
                                ' moving each other's rows.
                                If trIndex1 >= sprITR2SchFAB_Sheet1.RowCount Then sprITR2SchFAB_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 0).Text = x.InnerText
                                            Case "CountryCode" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 1).Text = x.InnerText
                                            Case "NatureOfEntity" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 2).Text = x.InnerText
                                            Case "NameOfEntity" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 3).Text = x.InnerText
                                            Case "AddressOfEntity" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 4).Text = x.InnerText
                                            ' Unlike the other ownership columns, this mapping
                                            ' turns DIRECT, not OWNER, into a word. The other two
                                            ' codes use the same display words as elsewhere.
                                            Case "NatureOfInt" : TrustResidentStatus = x.InnerText
                                                Select Case TrustResidentStatus
                                                    Case "DIRECT" : TrustResidentStatus = "Direct"
                                                    Case "BENEFICIAL_OWNER" : TrustResidentStatus = "Benificial owner"
                                                    Case "BENIFICIARY" : TrustResidentStatus = "Benificiary"
                                                End Select
                                                sprITR2SchFAB_Sheet1.Cells(trIndex1, 5).Text = TrustResidentStatus
                                            ' This works like the bank opening date: only text
                                            ' that parses as a date is written, in dd/MM/yyyy
                                            ' form.
                                            Case "DateHeld" : If IsDate(x.InnerText) Then sprITR2SchFAB_Sheet1.Cells(trIndex1, 6).Text = CDate(x.InnerText).ToString("dd/MM/yyyy")
                                            Case "TotalInvestment" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 7).Value = Val(x.InnerText)
                                            Case "IncFromInt" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 8).Value = Val(x.InnerText)
                                            Case "NatureOfInc" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 9).Text = x.InnerText
                                            Case "IncTaxAmt" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 10).Value = Val(x.InnerText)
                                            Case "IncTaxSch" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 11).Text = x.InnerText
                                            Case "IncTaxSchNo" : sprITR2SchFAB_Sheet1.Cells(trIndex1, 12).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                ' Advancing after the row is filled keeps trIndex1 equal to the
                                ' number of financial-interest entries read so far. That number is
                                ' also the next row to write.
                                trIndex1 = trIndex1 + 1
                            End If
                        Case "DetailsImmovableProperty"
                            If XmlNode.HasChildNodes Then
                                ' Property entries use their own counter, trIndex2, and grow their
                                ' grid one row at a time in the same way as the grids above.
                                If trIndex2 >= sprITR2SchFAC_Sheet1.RowCount Then sprITR2SchFAC_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 0).Text = x.InnerText
                                            Case "CountryCode" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 1).Text = x.InnerText
                                            Case "AddressOfProperty" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 2).Text = x.InnerText
                                            ' The ownership codes and display words here are the
                                            ' same as in the bank section, written to column 3.
                                            Case "Ownership" : TrustResidentStatus = x.InnerText
                                                Select Case TrustResidentStatus
                                                    Case "OWNER" : TrustResidentStatus = "Owner"
                                                    Case "BENEFICIAL_OWNER" : TrustResidentStatus = "Benificial owner"
                                                    Case "BENIFICIARY" : TrustResidentStatus = "Benificiary"
                                                End Select
                                                sprITR2SchFAC_Sheet1.Cells(trIndex2, 3).Text = TrustResidentStatus
                                            Case "DateOfAcq" : If IsDate(x.InnerText) Then sprITR2SchFAC_Sheet1.Cells(trIndex2, 4).Text = CDate(x.InnerText).ToString("dd/MM/yyyy")
                                            Case "TotalInvestment" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 5).Value = Val(x.InnerText)
                                            Case "IncDrvProperty" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 6).Value = Val(x.InnerText)
                                            Case "NatureOfInc" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 7).Text = x.InnerText
                                            Case "IncTaxAmt" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 8).Value = Val(x.InnerText)
                                            Case "IncTaxSch" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 9).Text = x.InnerText
                                            Case "IncTaxSchNo" : sprITR2SchFAC_Sheet1.Cells(trIndex2, 10).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                trIndex2 = trIndex2 + 1
                            End If
                        Case "DetailsOthAssets"
                            If XmlNode.HasChildNodes Then
                                ' Other-asset entries follow the same layout as property entries,
                                ' but with NatureOfAsset in column 2 and IncDrvAsset as the income
                                ' column.
                                If trIndex3 >= sprITR2SchFAD_Sheet1.RowCount Then sprITR2SchFAD_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 0).Text = x.InnerText
                                            Case "CountryCode" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 1).Text = x.InnerText
                                            Case "NatureOfAsset" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 2).Text = x.InnerText
                                            ' The same three ownership codes are mapped here, and
                                            ' unknown codes pass through unchanged.
                                            Case "Ownership" : TrustResidentStatus = x.InnerText
                                                Select Case TrustResidentStatus
                                                    Case "OWNER" : TrustResidentStatus = "Owner"
                                                    Case "BENEFICIAL_OWNER" : TrustResidentStatus = "Benificial owner"
                                                    Case "BENIFICIARY" : TrustResidentStatus = "Benificiary"
                                                End Select
                                                sprITR2SchFAD_Sheet1.Cells(trIndex3, 3).Text = TrustResidentStatus
                                            Case "DateOfAcq" : If IsDate(x.InnerText) Then sprITR2SchFAD_Sheet1.Cells(trIndex3, 4).Text = CDate(x.InnerText).ToString("dd/MM/yyyy")
                                            Case "TotalInvestment" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 5).Value = Val(x.InnerText)
                                            Case "IncDrvAsset" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 6).Value = Val(x.InnerText)
                                            Case "NatureOfInc" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 7).Text = x.InnerText
                                            Case "IncTaxAmt" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 8).Value = Val(x.InnerText)
                                            Case "IncTaxSch" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 9).Text = x.InnerText
                                            Case "IncTaxSchNo" : sprITR2SchFAD_Sheet1.Cells(trIndex3, 10).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                trIndex3 = trIndex3 + 1
                            End If
                        Case "DetailsOfAccntsHvngSigningAuth"
                            If XmlNode.HasChildNodes Then
                                ' Signing-authority entries have no country columns, so the
                                ' institution name starts at column 0.
                                If trIndex4 >= sprITR2SchFAE_Sheet1.RowCount Then sprITR2SchFAE_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "NameOfInstitution" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 0).Text = x.InnerText
                                            Case "AddressOfInstitution" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 1).Text = x.InnerText
                                            Case "NameMentionedInAccnt" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 2).Text = x.InnerText
                                            Case "InstitutionAccountNumber" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 3).Text = x.InnerText
                                            Case "PeakBalanceOrInvestment" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 4).Value = Val(x.InnerText)
                                            ' Any flag value other than "Y", including an empty
                                            ' one, is shown as "No". The trust and other-source
                                            ' sections below write "No" only for an exact "N".
                                            Case "IncAccuredTaxFlag" : If x.InnerText = "Y" Then sprITR2SchFAE_Sheet1.Cells(trIndex4, 5).Text = "Yes" Else sprITR2SchFAE_Sheet1.Cells(trIndex4, 5).Text = "No"
                                            Case "IncAccuredInAcc" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 6).Text = x.InnerText
                                            ' The offered amount is copied as text, not through
                                            ' Val, so the cell shows exactly what the XML holds.
                                            Case "IncOfferedAmt" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 7).Text = x.InnerText
                                            Case "IncOfferedSch" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 8).Text = x.InnerText
                                            Case "IncOfferedSchNo" : sprITR2SchFAE_Sheet1.Cells(trIndex4, 9).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                trIndex4 = trIndex4 + 1
                            End If
                        Case "DetailsOfTrustOutIndiaTrustee"
                            If XmlNode.HasChildNodes Then
                                ' Trust entries fill the widest grid, using columns 0 through 15.
                                If trIndex5 >= sprITR2SchFAF_Sheet1.RowCount Then sprITR2SchFAF_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 0).Text = x.InnerText
                                            Case "CountryCode" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 1).Text = x.InnerText
                                            Case "NameOfTrust" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 2).Text = x.InnerText
                                            Case "AddressOfTrust" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 3).Text = x.InnerText
                                            Case "NameOfOtherTrustees" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 4).Text = x.InnerText
                                            Case "AddressOfOtherTrustees" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 5).Text = x.InnerText
                                            Case "NameOfSettlor" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 6).Text = x.InnerText
                                            Case "AddressOfSettlor" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 7).Text = x.InnerText
                                            Case "NameOfBeneficiaries" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 8).Text = x.InnerText
                                            Case "AddressOfBeneficiaries" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 9).Text = x.InnerText
                                            ' DateHeld here is copied as raw text, with no IsDate
                                            ' check or dd/MM/yyyy reformatting. The
                                            ' financial-interest DateHeld above is reformatted.
                                            Case "DateHeld" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 10).Text = x.InnerText
                                            ' A value other than "Y" or "N" writes nothing, so the
                                            ' cell keeps its previous text.
                                            Case "IncDrvTaxFlag" : If x.InnerText = "Y" Then sprITR2SchFAF_Sheet1.Cells(trIndex5, 11).Text = "Yes" Else If x.InnerText = "N" Then sprITR2SchFAF_Sheet1.Cells(trIndex5, 11).Text = "No"
                                            Case "IncDrvFromTrust" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 12).Text = x.InnerText
                                            Case "IncOfferedAmt" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 13).Text = x.InnerText
                                            Case "IncOfferedSch" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 14).Text = x.InnerText
                                            Case "IncOfferedSchNo" : sprITR2SchFAF_Sheet1.Cells(trIndex5, 15).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                trIndex5 = trIndex5 + 1
                            End If
                        Case "DetailsOfOthSourcesIncOutsideIndia"
                            If XmlNode.HasChildNodes Then
                                ' Other-source income entries use trIndex6, the last of the seven
                                ' independent counters.
                                If trIndex6 >= sprITR2SchFAG_Sheet1.RowCount Then sprITR2SchFAG_Sheet1.RowCount += 1
                                For j As Integer = 0 To XmlNode.ChildNodes.Count - 1
                                    Dim x As XmlNode
                                    x = XmlNode.ChildNodes(j)
                                    If Not x Is Nothing Then
                                        Select Case x.Name.Replace(strVar, "")
                                            Case "CountryName" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 0).Text = x.InnerText
                                            Case "CountryCode" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 1).Text = x.InnerText
                                            Case "NameOfPerson" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 2).Text = x.InnerText
                                            Case "AddressOfPerson" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 3).Text = x.InnerText
                                            ' The derived income is stored as text rather than
                                            ' through Val, like the offered amounts in this
                                            ' section.
                                            Case "IncDerived" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 4).Text = x.InnerText
                                            Case "NatureOfInc" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 5).Text = x.InnerText
                                            ' As in the trust section, only an exact "Y" or "N"
                                            ' changes the cell, and any other value leaves it as
                                            ' it was.
                                            Case "IncDrvTaxFlag" : If x.InnerText = "Y" Then sprITR2SchFAG_Sheet1.Cells(trIndex6, 6).Text = "Yes" Else If x.InnerText = "N" Then sprITR2SchFAG_Sheet1.Cells(trIndex6, 6).Text = "No"
                                            Case "IncOfferedAmt" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 7).Text = x.InnerText
                                            Case "IncOfferedSch" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 8).Text = x.InnerText
                                            Case "IncOfferedSchNo" : sprITR2SchFAG_Sheet1.Cells(trIndex6, 9).Text = x.InnerText
                                        End Select
                                    End If
                                Next
                                ' When the loop ends, each counter holds the number of entries of
                                ' its type that had children. Grid rows at or beyond that number
                                ' keep whatever they held before the import.
                                trIndex6 = trIndex6 + 1
                            End If
                    End Select
                End If
            Next
        End If
    End Sub

End Class
