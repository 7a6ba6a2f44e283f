' Reads the ScheduleFA element of an XML document the form has already loaded and copies its
' entries into seven FarPoint Spread sheets, one sheet per kind of foreign-asset detail.
' ImportScheduleFA uses the form's XmlDoc, nsmgr and strVar to find the element. It walks the
' element's direct children in document order and sends each child, by its name, to a block that
' fills one row of the matching sheet. Each block has its own row counter, so entries of one kind
' fill consecutive rows of their sheet however they are interleaved with entries of other kinds in
' the XML.
Imports System.Xml
Imports Microsoft.Office.Interop
Imports FarPoint.Win.Spread.Model
Imports FarPoint.Excel
Imports CrystalDecisions.Shared
Imports CrystalDecisions.CrystalReports.Engine
Imports System.Windows.Forms
Imports System.Data.OleDb

Partial Public Class frmITR517
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Takes no arguments and returns nothing; its whole effect is the cells it writes. Each sheet
    ''' is written in place starting at row 0. Rows after the last imported entry of a kind keep
    ''' whatever they held before the call. A field that an entry lacks leaves its cell as it was.
    ''' </summary>
    Private Sub ImportScheduleFA()
        ' With Resume Next, a statement that raises an error is skipped and execution continues
        ' with the statement after it. For example, a DateOfAcq of "abc" makes CDate fail, so only
        ' that cell stays unchanged; the rest of the entry and the later entries still load, and
        ' no error reaches the caller. If XmlDoc is not set, the lookup below fails, Nodes stays
        ' Nothing and the method returns.
        On Error Resume Next
        Dim Nodes As XmlNode
        ' The XPath "//" & strVar & "ScheduleFA" searches the whole document, and SelectSingleNode
        ' keeps only the first match. nsmgr has to map the prefix carried in strVar, otherwise the
        ' lookup finds nothing.
        Nodes = XmlDoc.SelectSingleNode("//" & strVar & "ScheduleFA", nsmgr)
        ' A missing ScheduleFA element, or one with no child nodes, leaves every sheet untouched.
        If Nodes Is Nothing Then Exit Sub
        If Nodes.HasChildNodes = False Then Exit Sub
        Dim pos As Integer
        Dim cNode As XmlNode
        ' Each counter holds the next row to write in its own sheet: RowCntr for FAA and RowFAB to
        ' RowFAG for the others. A counter starts at 0 and moves only after an entry of its kind
        ' is processed. OwnerStatus is a shared scratch value for the ownership label mapping, and
        ' each block assigns it before reading it.
        Dim RowCntr As Integer = 0, RowFAB As Integer = 0, RowFAC As Integer = 0, RowFAD As Integer = 0, RowFAE As Integer = 0, _
            RowFAF As Integer = 0, RowFAG As Integer = 0, OwnerStatus As String = ""

        ' Only the direct children of ScheduleFA are visited here; each entry's own fields are
        ' read by the inner loop of the block that handles that entry.
        For pos = 0 To Nodes.ChildNodes.Count - 1
            cNode = Nodes.ChildNodes(pos)
            If cNode Is Nothing Then

            Else
                ' Every occurrence of strVar is removed from the element name before matching, so
                ' a prefixed and an unprefixed name reach the same case. Children whose names
                ' match no case are ignored.
                Select Case cNode.Name.Replace(strVar, "")
                    ' Foreign bank account entries go to sprSchITR2FAA_Sheet1, one row per entry.
                    Case "DetailsForiegnBank"
                        ' An entry with no child nodes is skipped completely: no row is used and
                        ' RowCntr does not move. An entry that holds only text still has a child
                        ' node, so it uses up a row even though none of its fields match.
                        If cNode.HasChildNodes Then
                            ' The sheet grows by one row only when the counter has reached the
                            ' current row count. Example: with 2 rows and three bank entries, the
                            ' first two entries write rows 0 and 1. For the third, RowCntr is 2,
                            ' which equals RowCount, so RowCount becomes 3 and row 2 is written.
                            If RowCntr >= sprSchITR2FAA_Sheet1.RowCount Then _
                                sprSchITR2FAA_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            ' Fields are matched by name rather than position, so their order
                            ' inside the entry does not matter. The column for each field is fixed
                            ' by its case below.
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            ' ZipCode goes to column 13, after the tax columns,
                                            ' not next to the country columns.
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 13).Text = myNode.InnerText
                                        Case "Bankname"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 2).Text = myNode.InnerText
                                        Case "AddressOfBank"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 3).Text = myNode.InnerText
                                        Case "NameAsInAccount"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 4).Text = myNode.InnerText
                                        ' Schema codes are turned into display labels. Any value
                                        ' other than the three codes is written to column 5
                                        ' unchanged.
                                        Case "OwnerStatus"
                                            OwnerStatus = myNode.InnerText
                                            If OwnerStatus = "OWNER" Then
                                                OwnerStatus = "Owner"
                                            ElseIf OwnerStatus = "BENEFICIAL_OWNER" Then
                                                OwnerStatus = "Benificial owner"
                                            ElseIf OwnerStatus = "BENIFICIARY" Then
                                                OwnerStatus = "Benificiary"
                                            End If
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 5).Text = OwnerStatus
                                        Case "ForeignAccountNumber"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 6).Text = myNode.InnerText
                                        Case "IBANSWIFTCode"
                                            ' IBANSWIFTCode takes the last column, 14.
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 14).Text = myNode.InnerText
                                        Case "AccOpenDate"
                                            ' This is the only date field checked with IsDate
                                            ' before conversion. Text that does not parse leaves
                                            ' column 7 unchanged. A date that parses is shown day
                                            ' first, so "2016-04-01" becomes "01/04/2016".
                                            If IsDate(myNode.InnerText) Then
                                                sprSchITR2FAA_Sheet1.Cells(RowCntr, 7).Text = Format(CDate(myNode.InnerText), "dd/MM/yyyy")
                                            End If
                                        Case "PeakBalanceDuringYear"
                                            ' Val reads the leading numeric part of the text and
                                            ' returns 0 when there is none: "2500.75" gives
                                            ' 2500.75, "12abc" gives 12 and "abc" gives 0. Columns
                                            ' 8 to 10 hold numbers set through Value, while the
                                            ' other columns hold text.
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 8).Value = Val(myNode.InnerText)
                                        Case "IntrstAccured"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 9).Value = Val(myNode.InnerText)
                                        Case "IntrstTaxAmt"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 10).Value = Val(myNode.InnerText)
                                        Case "IntrstTaxSch"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 11).Text = myNode.InnerText
                                        Case "IntrstTaxSchNo"
                                            sprSchITR2FAA_Sheet1.Cells(RowCntr, 12).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' The counter moves once per entry, after all of that entry's fields
                            ' are written, so the next bank entry lands on the next row.
                            RowCntr += 1
                        End If
                    ' Financial interest entries go to sprITR2SchFAB_Sheet1 with their own
                    ' counter, RowFAB. They follow the same skip, grow and fill steps as the bank
                    ' block.
                    Case "DetailsFinancialInterest"
                        If cNode.HasChildNodes Then
                            If RowFAB >= sprITR2SchFAB_Sheet1.RowCount Then _
                                sprITR2SchFAB_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            ' As in FAA, ZipCode sits in column 13, after the tax
                                            ' columns.
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 13).Text = myNode.InnerText
                                        Case "NatureOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 2).Text = myNode.InnerText
                                        Case "NameOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 3).Text = myNode.InnerText
                                        Case "AddressOfEntity"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 4).Text = myNode.InnerText
                                        Case "NatureOfInt"
                                            ' This mapping has DIRECT where the other blocks have
                                            ' OWNER. The two beneficial codes, and passing any
                                            ' other value through unchanged, work the same as in
                                            ' the bank block.
                                            OwnerStatus = myNode.InnerText
                                            If OwnerStatus = "DIRECT" Then
                                                OwnerStatus = "Direct"
                                            ElseIf OwnerStatus = "BENEFICIAL_OWNER" Then
                                                OwnerStatus = "Benificial owner"
                                            ElseIf OwnerStatus = "BENIFICIARY" Then
                                                OwnerStatus = "Benificiary"
                                            End If
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 5).Text = OwnerStatus
                                        Case "DateHeld"
                                            ' There is no IsDate check here. Text that does not
                                            ' parse makes CDate fail, and Resume Next then skips
                                            ' only this assignment, leaving column 6 as it was.
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 6).Text = Format(CDate(myNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            ' Val turns the amount text into a number, giving 0
                                            ' when the text does not start with digits.
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 7).Value = Val(myNode.InnerText)
                                        Case "IncFromInt"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 8).Value = Val(myNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 9).Text = myNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 10).Value = Val(myNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 11).Text = myNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAB_Sheet1.Cells(RowFAB, 12).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' RowFAB moves only after a FAB entry has been processed, so entries
                            ' of other kinds in between do not leave gaps in this sheet.
                            RowFAB += 1
                        End If
                    ' Immovable property entries go to sprITR2SchFAC_Sheet1, tracked by RowFAC.
                    ' This sheet has 12 columns, and ZipCode is the last, column 11.
                    Case "DetailsImmovableProperty"
                        If cNode.HasChildNodes Then
                            If RowFAC >= sprITR2SchFAC_Sheet1.RowCount Then _
                                sprITR2SchFAC_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 11).Text = myNode.InnerText
                                        Case "AddressOfProperty"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 2).Text = myNode.InnerText
                                        Case "Ownership"
                                            ' Uses the same OWNER, BENEFICIAL_OWNER and
                                            ' BENIFICIARY mapping as the bank block; other values
                                            ' pass through as they are.
                                            OwnerStatus = myNode.InnerText
                                            If OwnerStatus = "OWNER" Then
                                                OwnerStatus = "Owner"
                                            ElseIf OwnerStatus = "BENEFICIAL_OWNER" Then
                                                OwnerStatus = "Benificial owner"
                                            ElseIf OwnerStatus = "BENIFICIARY" Then
                                                OwnerStatus = "Benificiary"
                                            End If
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 3).Text = OwnerStatus
                                        Case "DateOfAcq"
                                            ' Like DateHeld in FAB, this date is converted without
                                            ' an IsDate check, so text that does not parse leaves
                                            ' column 4 unchanged.
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 4).Text = Format(CDate(myNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 5).Value = Val(myNode.InnerText)
                                        Case "IncDrvProperty"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 6).Value = Val(myNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 7).Text = myNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 8).Value = Val(myNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 9).Text = myNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAC_Sheet1.Cells(RowFAC, 10).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' Moves to the next FAC row for the next property entry.
                            RowFAC += 1
                        End If
                    ' Other asset entries go to sprITR2SchFAD_Sheet1, tracked by RowFAD. The
                    ' column layout matches FAC, with NatureOfAsset in column 2 and IncDrvAsset in
                    ' column 6.
                    Case "DetailsOthAssets"
                        If cNode.HasChildNodes Then
                            If RowFAD >= sprITR2SchFAD_Sheet1.RowCount Then _
                                sprITR2SchFAD_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 11).Text = myNode.InnerText
                                        Case "NatureOfAsset"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 2).Text = myNode.InnerText
                                        Case "Ownership"
                                            OwnerStatus = myNode.InnerText
                                            If OwnerStatus = "OWNER" Then
                                                OwnerStatus = "Owner"
                                            ElseIf OwnerStatus = "BENEFICIAL_OWNER" Then
                                                OwnerStatus = "Benificial owner"
                                            ElseIf OwnerStatus = "BENIFICIARY" Then
                                                OwnerStatus = "Benificiary"
                                            End If
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 3).Text = OwnerStatus
                                        Case "DateOfAcq"
                                            ' Converted without an IsDate check; text that does
                                            ' not parse leaves column 4 unchanged.
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 4).Text = Format(CDate(myNode.InnerText), "dd/MM/yyyy")
                                        Case "TotalInvestment"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 5).Value = Val(myNode.InnerText)
                                        Case "IncDrvAsset"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 6).Value = Val(myNode.InnerText)
                                        Case "NatureOfInc"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 7).Text = myNode.InnerText
                                        Case "IncTaxAmt"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 8).Value = Val(myNode.InnerText)
                                        Case "IncTaxSch"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 9).Text = myNode.InnerText
                                        Case "IncTaxSchNo"
                                            sprITR2SchFAD_Sheet1.Cells(RowFAD, 10).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' Moves to the next FAD row for the next asset entry.
                            RowFAD += 1
                        End If
                    ' Entries for accounts with signing authority go to sprITR2SchFAE_Sheet1,
                    ' tracked by RowFAE. Institution name and address come first, and the country
                    ' and zip fields sit at the end, in columns 10 to 12.
                    Case "DetailsOfAccntsHvngSigningAuth"
                        If cNode.HasChildNodes Then
                            If RowFAE >= sprITR2SchFAE_Sheet1.RowCount Then _
                                sprITR2SchFAE_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "NameOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 0).Text = myNode.InnerText
                                        Case "AddressOfInstitution"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 1).Text = myNode.InnerText
                                        Case "CountryName"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 10).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 11).Text = myNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 12).Text = myNode.InnerText
                                        Case "NameMentionedInAccnt"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 2).Text = myNode.InnerText
                                        Case "InstitutionAccountNumber"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 3).Text = myNode.InnerText
                                        Case "PeakBalanceOrInvestment"
                                            ' Only the peak balance in this sheet is stored as a
                                            ' number through Val.
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 4).Value = Val(myNode.InnerText)
                                        Case "IncAccuredTaxFlag"
                                            ' Anything other than exactly "Y", including an absent
                                            ' or blank value, is shown as "No".
                                            If myNode.InnerText = "Y" Then
                                                sprITR2SchFAE_Sheet1.Cells(RowFAE, 5).Text = "Yes"
                                            Else
                                                sprITR2SchFAE_Sheet1.Cells(RowFAE, 5).Text = "No"
                                            End If
                                        Case "IncAccuredInAcc"
                                            ' The income amounts in columns 6 and 7 are written as
                                            ' raw text, not through Val, so a non-numeric value is
                                            ' shown as it stands rather than as 0.
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 6).Text = myNode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 7).Text = myNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 8).Text = myNode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAE_Sheet1.Cells(RowFAE, 9).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' Moves to the next FAE row for the next signing-authority entry.
                            RowFAE += 1
                        End If
                    ' Trust entries go to sprITR2SchFAF_Sheet1, tracked by RowFAF. This sheet
                    ' spans columns 0 to 16, with ZipCode last at 16.
                    Case "DetailsOfTrustOutIndiaTrustee"
                        If cNode.HasChildNodes Then
                            If RowFAF >= sprITR2SchFAF_Sheet1.RowCount Then _
                                sprITR2SchFAF_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 16).Text = myNode.InnerText
                                        Case "NameOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 2).Text = myNode.InnerText
                                        Case "AddressOfTrust"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 3).Text = myNode.InnerText
                                        Case "NameOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 4).Text = myNode.InnerText
                                        Case "AddressOfOtherTrustees"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 5).Text = myNode.InnerText
                                        Case "NameOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 6).Text = myNode.InnerText
                                        Case "AddressOfSettlor"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 7).Text = myNode.InnerText
                                        Case "NameOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 8).Text = myNode.InnerText
                                        Case "AddressOfBeneficiaries"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 9).Text = myNode.InnerText
                                        Case "DateHeld"
                                            ' DateHeld is copied as raw text here, with no date
                                            ' parsing or day-first formatting as in FAB.
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 10).Text = myNode.InnerText
                                        Case "IncDrvTaxFlag"
                                            ' Only "Y" and "N" are mapped. Any other value leaves
                                            ' column 11 as it was, unlike the FAE flag, which
                                            ' falls back to "No".
                                            If myNode.InnerText = "Y" Then
                                                sprITR2SchFAF_Sheet1.Cells(RowFAF, 11).Text = "Yes"
                                            ElseIf myNode.InnerText = "N" Then
                                                sprITR2SchFAF_Sheet1.Cells(RowFAF, 11).Text = "No"
                                            End If
                                        Case "IncDrvFromTrust"
                                            ' The income and offered amounts in columns 12 and 13
                                            ' are kept as text, not converted with Val.
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 12).Text = myNode.InnerText
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 13).Text = myNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 14).Text = myNode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAF_Sheet1.Cells(RowFAF, 15).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' Moves to the next FAF row for the next trust entry.
                            RowFAF += 1
                        End If
                    ' Entries for income from other sources outside India go to
                    ' sprITR2SchFAG_Sheet1, tracked by RowFAG. ZipCode is the last column, 10.
                    Case "DetailsOfOthSourcesIncOutsideIndia"
                        If cNode.HasChildNodes Then
                            If RowFAG >= sprITR2SchFAG_Sheet1.RowCount Then _
                                sprITR2SchFAG_Sheet1.RowCount += 1
                            Dim pos2 As Integer
                            For pos2 = 0 To cNode.ChildNodes.Count - 1
                                Dim myNode As XmlNode
                                myNode = cNode.ChildNodes(pos2)
                                If myNode Is Nothing Then

                                Else
                                    Select Case myNode.Name.Replace(strVar, "")
                                        Case "CountryName"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 0).Text = myNode.InnerText
                                        Case "CountryCode"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 1).Text = myNode.InnerText
                                        Case "ZipCode"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 10).Text = myNode.InnerText
                                        Case "NameOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 2).Text = myNode.InnerText
                                        Case "AddressOfPerson"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 3).Text = myNode.InnerText
                                        Case "IncDerived"
                                            ' The derived income amount is written as raw text,
                                            ' not converted with Val.
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 4).Text = myNode.InnerText
                                        Case "NatureOfInc"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 5).Text = myNode.InnerText
                                        Case "IncDrvTaxFlag"
                                            ' As in FAF, only "Y" and "N" are mapped, and any
                                            ' other value leaves column 6 unchanged.
                                            If myNode.InnerText = "Y" Then
                                                sprITR2SchFAG_Sheet1.Cells(RowFAG, 6).Text = "Yes"
                                            ElseIf myNode.InnerText = "N" Then
                                                sprITR2SchFAG_Sheet1.Cells(RowFAG, 6).Text = "No"
                                            End If
                                        Case "IncOfferedAmt"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 7).Text = myNode.InnerText
                                        Case "IncOfferedSch"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 8).Text = myNode.InnerText
                                        Case "IncOfferedSchNo"
                                            sprITR2SchFAG_Sheet1.Cells(RowFAG, 9).Text = myNode.InnerText
                                    End Select
                                End If
                            Next pos2
                            ' Moves to the next FAG row. After the loop each counter equals the
                            ' number of non-empty entries of its kind that were read.
                            RowFAG += 1
                        End If
                End Select
            End If
        Next pos
    End Sub


End Class
