' Supplies frmITR416 with a Word document field, a saved-file path, a profit-and-loss importer and
' the general-information writer that GenerateXML calls first. ImportPartA_PL finds one
' profit-and-loss element and walks its credit, debit and appropriation children. It copies each
' recognised value into a fixed row of column 6 of sprPLAccount and adds rows to four detail grids
' for repeated entries. GeneratePartA_GEN1 works the other way for personal and filing details. It
' reads form controls, maps combo text to short codes and writes nested elements through the
' caller's XmlTextWriter, leaving it at the depth it found it.
Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR416 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR416

    ' From frmITR6 (frmITR6.77.vb).
    Dim ITRDoc As Word.Document

    ' From frmITR317 (frmITR317.25.vb).
    ''' <summary>
    ''' Fills column iColNo of sprPLAccount and the four detail grids sprPLDetails1 to sprPLDetails4
    ''' from the profit-and-loss element of XmlDoc. Neither XmlDoc nor nsmgr is reassigned, despite
    ''' ByRef. No value is returned and no error reaches the caller.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        'ImportPartA_PL
        On Error Resume Next
        ' Under On Error Resume Next a failing statement is skipped and the next one runs. A
        ' missing child, a bad index or a grid error therefore leaves that one cell unchanged
        ' instead of stopping the import, and the caller is not told which values were lost.
        Dim mainNode As XmlNode
        ' Every value of the main account goes to this one column; only the row depends on the
        ' element, so changing this number moves all imported values at once.
        Dim iColNo As Integer = 6
        Dim i As Integer, j As Integer
        Dim k As Integer, m As Integer
        ' k, iOthIncRow, iOthExpRow and iBadDebtRow are next-row counters for sprPLDetails1 to
        ' sprPLDetails4. Each starts at 0 on every call, so an import fills those grids from row 0
        ' and writes over any rows already there.
        Dim iOthIncRow As Integer, iOthExpRow As Integer, iBadDebtRow As Integer
        ' The "//" search takes the first element anywhere in the document whose qualified name is
        ' strVar plus RootNodeName. The prefix in strVar must be known to nsmgr; if it is not, the
        ' XPath error is skipped, mainNode stays Nothing and the next line leaves.
        mainNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' With no matching element the method returns without touching any grid.
        If mainNode Is Nothing Then Exit Sub
        If mainNode.HasChildNodes Then
            ' Children are handled in document order, so if a single-value element appears twice,
            ' the later one's text is what stays in the cell.
            For i = 0 To mainNode.ChildNodes.Count - 1
                Dim currentNode As XmlNode = mainNode.ChildNodes(i)
                If currentNode Is Nothing Then Continue For
                ' Replace strips the prefix wherever it occurs in the name: with strVar
                ' "ITRForm:", "ITRForm:CreditsToPL" becomes "CreditsToPL". Names with any other
                ' prefix match no case and are ignored, along with their whole subtree.
                Select Case currentNode.Name.Replace(strVar, "")
                    Case "CreditsToPL"
                        If currentNode.HasChildNodes Then
                            For j = 0 To currentNode.ChildNodes.Count - 1
                                Dim oNode As XmlNode = currentNode.ChildNodes(j)
                                Select Case oNode.Name.Replace(strVar, "")
                                    Case "SaleOfGoods"
                                        ' Row numbers here and below are fixed positions in
                                        ' sprPLAccount. Rows named in no case, such as 8 and 15,
                                        ' are never written by this method.
                                        sprPLAccount_Sheet1.Cells(3, iColNo).Text = oNode.InnerText
                                    Case "SaleOfServices"
                                        sprPLAccount_Sheet1.Cells(4, iColNo).Text = oNode.InnerText
                                    Case "OtherOperatingRevenueDtls"
                                        ' The grid grows by one row only when k has reached its
                                        ' row count. With 3 rows and k at 3, a fourth row is added
                                        ' and then written as row 3. The row is added even for an
                                        ' entry with no children; k then stays put, so the next
                                        ' entry reuses it.
                                        If k > sprPLDetails1_Sheet1.RowCount - 1 Then
                                            sprPLDetails1_Sheet1.RowCount += 1
                                        End If
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                ' Only the name and amount children of an entry are
                                                ' read; any other child of it is ignored.
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "OperatingRevenueName"
                                                        sprPLDetails1_Sheet1.Cells(k, 0).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OperatingRevenueAmt"
                                                        sprPLDetails1_Sheet1.Cells(k, 1).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                            ' k advances only after an entry that had children.
                                            ' The detail button's Click handler is then called
                                            ' directly with a new Object and empty EventArgs, once
                                            ' per imported row.
                                            k += 1
                                            btnPLDetails1_Click(New Object, New System.EventArgs)
                                        End If
                                    Case "OperatingRevenueTotAmt"
                                        sprPLAccount_Sheet1.Cells(5, iColNo).Text = oNode.InnerText
                                    Case "BusinessReceipts"
                                        sprPLAccount_Sheet1.Cells(6, iColNo).Text = oNode.InnerText
                                    Case "GrossFromProfession"
                                        sprPLAccount_Sheet1.Cells(7, iColNo).Text = oNode.InnerText
                                    Case "ExciseCustomsVAT"
                                        '9 Union Excise Duty $
                                        '10 Service Tax $
                                        '11 VAT(or) Sale Tax $
                                        '12 Other Duty/Tax/Cess *
                                        '13 Total Excise / Customs / VAT
                                        If oNode.HasChildNodes Then
                                            ' Each named duty child lands in one of rows 9 to 13;
                                            ' a child missing from the file leaves its row as it
                                            ' was.
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "UnionExciseDuty"
                                                        sprPLAccount_Sheet1.Cells(9, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ServiceTax"
                                                        sprPLAccount_Sheet1.Cells(10, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "VATorSaleTax"
                                                        sprPLAccount_Sheet1.Cells(11, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OthDutyTaxCess"
                                                        sprPLAccount_Sheet1.Cells(12, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "TotExciseCustomsVAT"
                                                        sprPLAccount_Sheet1.Cells(13, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "TotRevenueFrmOperations"
                                        sprPLAccount_Sheet1.Cells(14, iColNo).Text = oNode.InnerText
                                    Case "OthIncome"
                                        ' This grid grows by at most one row per OthIncome
                                        ' element, while iOthIncRow advances once for each
                                        ' OtherIncDtls child found inside it.
                                        If iOthIncRow > sprPLDetails2_Sheet1.RowCount - 1 Then
                                            sprPLDetails2_Sheet1.RowCount += 1
                                        End If
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "RentInc"
                                                        ' The fixed income lines fill rows 16 to 24, with
                                                        ' MiscOthIncome and TotOthIncome in rows 25 and 26.
                                                        ' Each OtherIncDtls child instead becomes one row of
                                                        ' sprPLDetails2.
                                                        sprPLAccount_Sheet1.Cells(16, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Comissions"
                                                        sprPLAccount_Sheet1.Cells(17, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Dividends"
                                                        sprPLAccount_Sheet1.Cells(18, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "InterestInc"
                                                        sprPLAccount_Sheet1.Cells(19, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ProfitOnSaleFixedAsset"
                                                        sprPLAccount_Sheet1.Cells(20, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ProfitOnInvChrSTT"
                                                        sprPLAccount_Sheet1.Cells(21, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ProfitOnOthInv"
                                                        sprPLAccount_Sheet1.Cells(22, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ProfitOnCurrFluct"
                                                        sprPLAccount_Sheet1.Cells(23, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ProfitOnAgriIncome"
                                                        sprPLAccount_Sheet1.Cells(24, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OtherIncDtls"
                                                        If oNode.ChildNodes(m).HasChildNodes Then
                                                            ' A block-scoped z is used for the third nesting
                                                            ' level, so j and m keep counting the two outer
                                                            ' loops.
                                                            For z As Integer = 0 To oNode.ChildNodes(m).ChildNodes.Count - 1
                                                                Dim oNode1 As XmlNode = oNode.ChildNodes(m).ChildNodes(z)
                                                                Select Case oNode1.Name.Replace(strVar, "")
                                                                    Case "NatureOfIncome"
                                                                        sprPLDetails2_Sheet1.Cells(iOthIncRow, 0).Text = oNode1.InnerText
                                                                    Case "Amount"
                                                                        sprPLDetails2_Sheet1.Cells(iOthIncRow, 1).Text = oNode1.InnerText
                                                                End Select
                                                            Next
                                                            iOthIncRow += 1
                                                            btnPLDetails2_Click(New Object, New System.EventArgs)
                                                        End If
                                                    Case "MiscOthIncome"
                                                        sprPLAccount_Sheet1.Cells(25, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "TotOthIncome"
                                                        sprPLAccount_Sheet1.Cells(26, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "ClosingStockDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "RawMaterial"
                                                        ' Closing stock fills rows 28 to 31; the same child
                                                        ' names under OpeningStockDtls go to rows 34 to 37,
                                                        ' so the parent element alone decides which block
                                                        ' receives them.
                                                        sprPLAccount_Sheet1.Cells(28, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "WorkInProgress"
                                                        sprPLAccount_Sheet1.Cells(29, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "FinishedGoods"
                                                        sprPLAccount_Sheet1.Cells(30, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ClosingStock"
                                                        sprPLAccount_Sheet1.Cells(31, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "TotCreditsToPL"
                                        sprPLAccount_Sheet1.Cells(32, iColNo).Text = oNode.InnerText
                                End Select
                            Next
                        End If
                    Case "DebitsToPL"
                        If currentNode.HasChildNodes Then
                            For j = 0 To currentNode.ChildNodes.Count - 1
                                Dim oNode As XmlNode = currentNode.ChildNodes(j)
                                ' Debit children that come back as Nothing are skipped before
                                ' their name is read.
                                If oNode Is Nothing Then Continue For
                                Select Case oNode.Name.Replace(strVar, "")
                                    Case "OpeningStockDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "RawMaterial"
                                                        sprPLAccount_Sheet1.Cells(34, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "WorkInProgress"
                                                        sprPLAccount_Sheet1.Cells(35, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "FinishedGoods"
                                                        sprPLAccount_Sheet1.Cells(36, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OpeningStock"
                                                        sprPLAccount_Sheet1.Cells(37, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "Purchases"
                                        sprPLAccount_Sheet1.Cells(38, iColNo).Text = oNode.InnerText
                                    Case "DutyTaxPay"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                ' Of DutyTaxPay's children only ExciseCustomsVAT is
                                                ' read; its eight named values fill rows 40 to 47,
                                                ' and any other child of DutyTaxPay is ignored.
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "ExciseCustomsVAT"
                                                        If oNode.ChildNodes(m).HasChildNodes Then
                                                            For z As Integer = 0 To oNode.ChildNodes(m).ChildNodes.Count - 1
                                                                Select Case oNode.ChildNodes(m).ChildNodes(z).Name.Replace(strVar, "")
                                                                    Case "CustomDuty"
                                                                        sprPLAccount_Sheet1.Cells(40, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "CounterVailDuty"
                                                                        sprPLAccount_Sheet1.Cells(41, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "SplAddDuty"
                                                                        sprPLAccount_Sheet1.Cells(42, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "UnionExciseDuty"
                                                                        sprPLAccount_Sheet1.Cells(43, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "ServiceTax"
                                                                        sprPLAccount_Sheet1.Cells(44, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "VATorSaleTax"
                                                                        sprPLAccount_Sheet1.Cells(45, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "OthDutyTaxCess"
                                                                        sprPLAccount_Sheet1.Cells(46, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "TotExciseCustomsVAT"
                                                                        sprPLAccount_Sheet1.Cells(47, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                End Select
                                            Next
                                        End If
                                    Case "Freight"
                                        sprPLAccount_Sheet1.Cells(48, iColNo).Text = oNode.InnerText
                                    Case "ConsumptionOfStores"
                                        sprPLAccount_Sheet1.Cells(49, iColNo).Text = oNode.InnerText
                                    Case "PowerFuel"
                                        sprPLAccount_Sheet1.Cells(50, iColNo).Text = oNode.InnerText
                                    Case "RentExpdr"
                                        sprPLAccount_Sheet1.Cells(51, iColNo).Text = oNode.InnerText
                                    Case "RepairsBldg"
                                        sprPLAccount_Sheet1.Cells(52, iColNo).Text = oNode.InnerText
                                    Case "RepairMach"
                                        sprPLAccount_Sheet1.Cells(53, iColNo).Text = oNode.InnerText
                                    Case "EmployeeComp"
                                        ' Employee cost lines fill rows 55 to 65, followed by the
                                        ' non-resident flag in row 66 and its amount in row 67.
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "SalsWages"
                                                        sprPLAccount_Sheet1.Cells(55, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Bonus"
                                                        sprPLAccount_Sheet1.Cells(56, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "MedExpReimb"
                                                        sprPLAccount_Sheet1.Cells(57, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "LeaveEncash"
                                                        sprPLAccount_Sheet1.Cells(58, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "LeaveTravelBenft"
                                                        sprPLAccount_Sheet1.Cells(59, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ContToSuperAnnFund"
                                                        sprPLAccount_Sheet1.Cells(60, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ContToPF"
                                                        sprPLAccount_Sheet1.Cells(61, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ContToGratFund"
                                                        sprPLAccount_Sheet1.Cells(62, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "ContToOthFund"
                                                        sprPLAccount_Sheet1.Cells(63, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OthEmpBenftExpdr"
                                                        sprPLAccount_Sheet1.Cells(64, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "TotEmployeeComp"
                                                        sprPLAccount_Sheet1.Cells(65, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "AnyCompPaidToNonRes"
                                                        ' Only the exact text "Y" shows as "Yes"; "y", an
                                                        ' empty element or any other text shows as "No".
                                                        If oNode.ChildNodes(m).InnerText = "Y" Then
                                                            sprPLAccount_Sheet1.Cells(66, iColNo).Text = "Yes"
                                                        Else
                                                            sprPLAccount_Sheet1.Cells(66, iColNo).Text = "No"
                                                        End If
                                                    Case "AmtPaidToNonRes"
                                                        sprPLAccount_Sheet1.Cells(67, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "Insurances"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    ' Insurance lines fill rows 69 to 73, the last being
                                                    ' the total as read from the file, not a sum worked
                                                    ' out here.
                                                    Case "MedInsur"
                                                        sprPLAccount_Sheet1.Cells(69, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "LifeInsur"
                                                        sprPLAccount_Sheet1.Cells(70, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "KeyManInsur"
                                                        sprPLAccount_Sheet1.Cells(71, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OthInsur"
                                                        sprPLAccount_Sheet1.Cells(72, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "TotInsurances"
                                                        sprPLAccount_Sheet1.Cells(73, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "StaffWelfareExp"
                                        sprPLAccount_Sheet1.Cells(74, iColNo).Text = oNode.InnerText
                                    Case "Entertainment"
                                        sprPLAccount_Sheet1.Cells(75, iColNo).Text = oNode.InnerText
                                    Case "Hospitality"
                                        sprPLAccount_Sheet1.Cells(76, iColNo).Text = oNode.InnerText
                                    Case "Conference"
                                        sprPLAccount_Sheet1.Cells(77, iColNo).Text = oNode.InnerText
                                    Case "SalePromoExp"
                                        sprPLAccount_Sheet1.Cells(78, iColNo).Text = oNode.InnerText
                                    Case "Advertisement"
                                        sprPLAccount_Sheet1.Cells(79, iColNo).Text = oNode.InnerText
                                    Case "CommissionExpdrDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    ' The commission, royalty and professional-fee
                                                    ' blocks share the child names NonResOtherCompany,
                                                    ' Others and Total. They differ only in their rows:
                                                    ' 81 to 83, 85 to 87 and 89 to 91.
                                                    Case "NonResOtherCompany"
                                                        sprPLAccount_Sheet1.Cells(81, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Others"
                                                        sprPLAccount_Sheet1.Cells(82, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Total"
                                                        sprPLAccount_Sheet1.Cells(83, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "RoyalityDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "NonResOtherCompany"
                                                        sprPLAccount_Sheet1.Cells(85, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Others"
                                                        sprPLAccount_Sheet1.Cells(86, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Total"
                                                        sprPLAccount_Sheet1.Cells(87, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "ProfessionalConstDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "NonResOtherCompany"
                                                        sprPLAccount_Sheet1.Cells(89, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Others"
                                                        sprPLAccount_Sheet1.Cells(90, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Total"
                                                        sprPLAccount_Sheet1.Cells(91, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "HotelBoardLodge"
                                        sprPLAccount_Sheet1.Cells(92, iColNo).Text = oNode.InnerText
                                    Case "TravelExp"
                                        sprPLAccount_Sheet1.Cells(93, iColNo).Text = oNode.InnerText
                                    Case "ForeignTravelExp"
                                        sprPLAccount_Sheet1.Cells(94, iColNo).Text = oNode.InnerText
                                    Case "ConveyanceExp"
                                        sprPLAccount_Sheet1.Cells(95, iColNo).Text = oNode.InnerText
                                    Case "TelephoneExp"
                                        sprPLAccount_Sheet1.Cells(96, iColNo).Text = oNode.InnerText
                                    Case "GuestHouseExp"
                                        sprPLAccount_Sheet1.Cells(97, iColNo).Text = oNode.InnerText
                                    Case "ClubExp"
                                        sprPLAccount_Sheet1.Cells(98, iColNo).Text = oNode.InnerText
                                    Case "FestivalCelebExp"
                                        sprPLAccount_Sheet1.Cells(99, iColNo).Text = oNode.InnerText
                                    Case "Scholarship"
                                        sprPLAccount_Sheet1.Cells(100, iColNo).Text = oNode.InnerText
                                    Case "Gift"
                                        sprPLAccount_Sheet1.Cells(101, iColNo).Text = oNode.InnerText
                                    Case "Donation"
                                        sprPLAccount_Sheet1.Cells(102, iColNo).Text = oNode.InnerText
                                    Case "RatesTaxesPays"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "ExciseCustomsVAT"
                                                        ' This ExciseCustomsVAT block sits under
                                                        ' RatesTaxesPays and adds a Cess child. Its values
                                                        ' fill rows 104 to 109, separate from the DutyTaxPay
                                                        ' rows 40 to 47.
                                                        If oNode.ChildNodes(m).HasChildNodes Then
                                                            For z As Integer = 0 To oNode.ChildNodes(m).ChildNodes.Count - 1
                                                                Select Case oNode.ChildNodes(m).ChildNodes(z).Name.Replace(strVar, "")
                                                                    Case "UnionExciseDuty"
                                                                        sprPLAccount_Sheet1.Cells(104, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "ServiceTax"
                                                                        sprPLAccount_Sheet1.Cells(105, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "VATorSaleTax"
                                                                        sprPLAccount_Sheet1.Cells(106, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "Cess"
                                                                        sprPLAccount_Sheet1.Cells(107, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "OthDutyTaxCess"
                                                                        sprPLAccount_Sheet1.Cells(108, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "TotExciseCustomsVAT"
                                                                        sprPLAccount_Sheet1.Cells(109, iColNo).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                End Select
                                                            Next
                                                        End If
                                                End Select
                                            Next
                                        End If
                                    Case "AuditFee"
                                        sprPLAccount_Sheet1.Cells(110, iColNo).Text = oNode.InnerText
                                    Case "OtherExpensesDtls"
                                        ' Same grow-then-fill rule as the operating revenue grid.
                                        ' Each OtherExpensesDtls child becomes one row of
                                        ' sprPLDetails3, and iOthExpRow advances only when the
                                        ' entry had children.
                                        If iOthExpRow > sprPLDetails3_Sheet1.RowCount - 1 Then
                                            sprPLDetails3_Sheet1.RowCount += 1
                                        End If
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "ExpenseNature"
                                                        sprPLDetails3_Sheet1.Cells(iOthExpRow, 0).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Amount"
                                                        sprPLDetails3_Sheet1.Cells(iOthExpRow, 1).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                            iOthExpRow += 1
                                            btnPLDetails3_Click(New Object, New System.EventArgs)
                                        End If
                                    Case "OtherExpenses"
                                        sprPLAccount_Sheet1.Cells(111, iColNo).Text = oNode.InnerText
                                    Case "BadDebtDtls"
                                        ' The bad-debt grid grows at most once per BadDebtDtls
                                        ' element. Each BadDebtAmtDtls child inside it writes a
                                        ' PAN and an amount into the row iBadDebtRow points at.
                                        If iBadDebtRow > sprPLDetails4_Sheet1.RowCount - 1 Then
                                            sprPLDetails4_Sheet1.RowCount += 1
                                        End If
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "BadDebtAmtDtls"
                                                        If oNode.ChildNodes(m).HasChildNodes Then
                                                            For z As Integer = 0 To oNode.ChildNodes(m).ChildNodes.Count - 1
                                                                Select Case oNode.ChildNodes(m).ChildNodes(z).Name.Replace(strVar, "")
                                                                    Case "PAN"
                                                                        sprPLDetails4_Sheet1.Cells(iBadDebtRow, 0).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                    Case "Amount"
                                                                        sprPLDetails4_Sheet1.Cells(iBadDebtRow, 1).Text = oNode.ChildNodes(m).ChildNodes(z).InnerText
                                                                End Select
                                                            Next
                                                            iBadDebtRow += 1
                                                            btnPLDetails4_Click(New Object, New System.EventArgs)
                                                        End If

                                                        btnPLDetails4_Click(New Object, New System.EventArgs)
                                                    Case "OthersWherePANNotAvlble"
                                                        ' The three bad-debt summary values fill rows 114 to
                                                        ' 116 of the main account, apart from the per-PAN
                                                        ' rows in sprPLDetails4.
                                                        sprPLAccount_Sheet1.Cells(114, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "OthersAmtLt1Lakh"
                                                        sprPLAccount_Sheet1.Cells(115, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "BadDebt"
                                                        sprPLAccount_Sheet1.Cells(116, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "ProvForBadDoubtDebt"
                                        sprPLAccount_Sheet1.Cells(117, iColNo).Text = oNode.InnerText
                                    Case "OthProvisionsExpdr"
                                        sprPLAccount_Sheet1.Cells(118, iColNo).Text = oNode.InnerText
                                    Case "PBIDTA"
                                        sprPLAccount_Sheet1.Cells(119, iColNo).Text = oNode.InnerText
                                    Case "InterestExpdrtDtls"
                                        If oNode.HasChildNodes Then
                                            For m = 0 To oNode.ChildNodes.Count - 1
                                                Select Case oNode.ChildNodes(m).Name.Replace(strVar, "")
                                                    Case "NonResOtherCompany"
                                                        ' Interest lines fill rows 121 to 123;
                                                        ' DepreciationAmort and PBT follow in rows 124 and
                                                        ' 125.
                                                        sprPLAccount_Sheet1.Cells(121, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "Others"
                                                        sprPLAccount_Sheet1.Cells(122, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                    Case "InterestExpdr"
                                                        sprPLAccount_Sheet1.Cells(123, iColNo).Text = oNode.ChildNodes(m).InnerText
                                                End Select
                                            Next
                                        End If
                                    Case "DepreciationAmort"
                                        sprPLAccount_Sheet1.Cells(124, iColNo).Text = oNode.InnerText
                                    Case "PBT"
                                        sprPLAccount_Sheet1.Cells(125, iColNo).Text = oNode.InnerText
                                End Select
                            Next
                        End If

                    Case "TaxProvAppr"
                        ' These children are read by position, not by name. The first seven child
                        ' nodes, in document order, fill rows 126 to 132. With only five children,
                        ' ChildNodes(5) returns Nothing, reading its text fails, that line is
                        ' skipped and rows 131 and 132 keep their old text.
                        sprPLAccount_Sheet1.Cells(126, iColNo).Text = currentNode.ChildNodes(0).InnerText
                        sprPLAccount_Sheet1.Cells(127, iColNo).Text = currentNode.ChildNodes(1).InnerText
                        sprPLAccount_Sheet1.Cells(128, iColNo).Text = currentNode.ChildNodes(2).InnerText
                        sprPLAccount_Sheet1.Cells(129, iColNo).Text = currentNode.ChildNodes(3).InnerText
                        sprPLAccount_Sheet1.Cells(130, iColNo).Text = currentNode.ChildNodes(4).InnerText
                        sprPLAccount_Sheet1.Cells(131, iColNo).Text = currentNode.ChildNodes(5).InnerText
                        sprPLAccount_Sheet1.Cells(132, iColNo).Text = currentNode.ChildNodes(6).InnerText
                    Case "NoBooksOfAccPL"
                        ' Also read by position: children 0 to 3 fill rows 134 to 137, children 4
                        ' to 7 fill rows 139 to 142 and child 8 fills row 143. Row 138 is left
                        ' alone.
                        sprPLAccount_Sheet1.Cells(134, iColNo).Text = currentNode.ChildNodes(0).InnerText
                        sprPLAccount_Sheet1.Cells(135, iColNo).Text = currentNode.ChildNodes(1).InnerText
                        sprPLAccount_Sheet1.Cells(136, iColNo).Text = currentNode.ChildNodes(2).InnerText
                        sprPLAccount_Sheet1.Cells(137, iColNo).Text = currentNode.ChildNodes(3).InnerText

                        sprPLAccount_Sheet1.Cells(139, iColNo).Text = currentNode.ChildNodes(4).InnerText
                        sprPLAccount_Sheet1.Cells(140, iColNo).Text = currentNode.ChildNodes(5).InnerText
                        sprPLAccount_Sheet1.Cells(141, iColNo).Text = currentNode.ChildNodes(6).InnerText
                        sprPLAccount_Sheet1.Cells(142, iColNo).Text = currentNode.ChildNodes(7).InnerText

                        sprPLAccount_Sheet1.Cells(143, iColNo).Text = currentNode.ChildNodes(8).InnerText

                End Select
            Next
        End If
    End Sub

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

    ' From frmITR3 (frmITR3.6.vb), without the lines of AY 2017-18 on (ZipCode, AadhaarEnrolmentId,
    ' BenefitUs115HFlg), whose controls this form of AY 2016-17 does not have.
    Private Sub GeneratePartA_GEN1(ByRef textWriter As XmlTextWriter, ByVal STRVAR As String)
        ' Opens PartA_GEN1 and PersonalInfo. The matching closes are AssesseeName, Address,
        ' PersonalInfo, FilingStatus and PartA_GEN1, in that order further down, so moving any
        ' write across one of them changes which parent it belongs to.
        textWriter.WriteStartElement(STRVAR & "PartA_GEN1")
        textWriter.WriteStartElement(STRVAR & "PersonalInfo")
        textWriter.WriteStartElement(STRVAR & "AssesseeName")
        ' First and middle names are left out when blank, but the surname element is always
        ' written, even as an empty element.
        If txtFirstName.Text <> "" Then textWriter.WriteElementString(STRVAR & "FirstName", txtFirstName.Text)
        If txtMiddleName.Text <> "" Then textWriter.WriteElementString(STRVAR & "MiddleName", txtMiddleName.Text)
        textWriter.WriteElementString(STRVAR & "SurNameOrOrgName", txtLastName.Text)
        textWriter.WriteEndElement()
        textWriter.WriteElementString(STRVAR & "PAN", txtPAN.Text)
        textWriter.WriteStartElement(STRVAR & "Address")
        ' ResidenceNo, LocalityOrArea and CityOrTownOrDistrict are always written, even when
        ' blank; only the second and third address lines are optional.
        textWriter.WriteElementString(STRVAR & "ResidenceNo", txtAddress1.Text)
        If txtAddress2.Text <> "" Then textWriter.WriteElementString(STRVAR & "ResidenceName", txtAddress2.Text)
        If txtAddress3.Text <> "" Then textWriter.WriteElementString(STRVAR & "RoadOrStreet", txtAddress3.Text)
        textWriter.WriteElementString(STRVAR & "LocalityOrArea", txtAddress4.Text)
        textWriter.WriteElementString(STRVAR & "CityOrTownOrDistrict", txtCity.Text)
        ' The combo display texts are turned into codes by EncodeState and GetCountryCode before
        ' writing.
        textWriter.WriteElementString(STRVAR & "StateCode", EncodeState(cboState.Text))
        textWriter.WriteElementString(STRVAR & "CountryCode", GetCountryCode(cboCountry.Text))
        ' Val keeps the leading number and turns it into a Double, which is written back as text.
        ' "0560" gives "560", "56 0" gives "560" because Val skips spaces, and an empty box gives
        ' "0".
        textWriter.WriteElementString(STRVAR & "PinCode", Val(txtPIN.Text))
        ' The whole Phone element, STD code included, is written only when a phone number is
        ' typed. A blank STD code then becomes "0" through Val.
        If txtPhoneNo.Text <> "" Then
            textWriter.WriteStartElement(STRVAR & "Phone")
            textWriter.WriteElementString(STRVAR & "STDcode", Val(txtSTDCode.Text))
            textWriter.WriteElementString(STRVAR & "PhoneNo", txtPhoneNo.Text)
            textWriter.WriteEndElement()
        End If
        ' MobileNo is always written, so an empty first mobile box gives "0"; the second mobile
        ' and second email appear only when filled.
        textWriter.WriteElementString(STRVAR & "MobileNo", Val(txtMobileNo1.Text))
        If txtMobileNo2.Text <> "" Then textWriter.WriteElementString(STRVAR & "MobileNoSec", Val(txtMobileNo2.Text))
        textWriter.WriteElementString(STRVAR & "EmailAddress", txtEmail1.Text)
        If txtEmail2.Text <> "" Then textWriter.WriteElementString(STRVAR & "EmailAddressSec", txtEmail2.Text)
        textWriter.WriteEndElement()
        ' DOB is written only when the masked text parses as a date; otherwise the element is left
        ' out instead of failing.
        If IsDate(mskDOB.Text) Then textWriter.WriteElementString(STRVAR & "DOB", Format(CDate(mskDOB.Text), "yyyy-MM-dd"))
        Dim strEmployerCat As String
        ' Government and Others are shortened to GOV and OTH. PSU is written as the combo text
        ' itself, and any other text, blank included, becomes NA.
        Select Case cboEmployerCategory.Text
            Case Is = "Government"
                strEmployerCat = "GOV"
            Case Is = "PSU"
                strEmployerCat = cboEmployerCategory.Text
            Case Is = "Others"
                strEmployerCat = "OTH"
            Case Else
                strEmployerCat = "NA"
        End Select
        textWriter.WriteElementString(STRVAR & "EmployerCategory", strEmployerCat)
        ' An HUF status always gets Gender X and Status H. Anyone else gets Status I, with a
        ' Gender code from the sex combo; an unlisted or blank value writes an empty Gender
        ' element.
        If cboStatus.Text = "HUF" Then
            textWriter.WriteElementString(STRVAR & "Gender", "X")
            textWriter.WriteElementString(STRVAR & "Status", "H")
        Else
            If cboSex.Text = "Female" Then
                textWriter.WriteElementString(STRVAR & "Gender", "F")
            ElseIf cboSex.Text = "Male" Then
                textWriter.WriteElementString(STRVAR & "Gender", "M")
            ElseIf cboSex.Text = "Transgender" Then
                textWriter.WriteElementString(STRVAR & "Gender", "T")
            ElseIf cboSex.Text = "Not Applicable" Then
                textWriter.WriteElementString(STRVAR & "Gender", "X")
            Else
                textWriter.WriteElementString(STRVAR & "Gender", "")
            End If
            textWriter.WriteElementString(STRVAR & "Status", "I")
        End If
        ' AadhaarCardFlg is always written: Y with a number, X for HUF, otherwise N.
        If txtAadharNo.Text <> "" Then
            textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "Y")
            textWriter.WriteElementString(STRVAR & "AadhaarCardNo", txtAadharNo.Text)
        Else
            If cboStatus.Text = "HUF" Then
                textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "X")
            Else
                textWriter.WriteElementString(STRVAR & "AadhaarCardFlg", "N")
            End If
        End If
        ' Passport number is optional. The next close ends PersonalInfo, so the filing details
        ' that follow sit in a sibling element.
        If txtPassport.Text <> "" Then textWriter.WriteElementString(STRVAR & "PassportNo", txtPassport.Text)

        textWriter.WriteEndElement()
        textWriter.WriteStartElement(STRVAR & "FilingStatus")
        If txtAssDesignation.Text <> "" Then textWriter.WriteElementString(STRVAR & "DesigOfficerWardorCircle", txtAssDesignation.Text)
        ' Only the first two characters of the return-code text are written.
        textWriter.WriteElementString(STRVAR & "ReturnFileSec", Microsoft.VisualBasic.Left(cboReturnCode.Text, 2))
        If txtNoticeNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "NoticeNo", txtNoticeNo.Text)
        ' "  /  /" is the blank text of the date mask, so an untouched box writes nothing. A
        ' partly typed date passes this test, and CDate then throws with no handler in this method
        ' or in GenerateXML.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDate", _
                                          Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Any return type other than the exact text "Revised", blank included, is written as O.
        If cboReturnType.Text = "Revised" Then
            textWriter.WriteElementString(STRVAR & "ReturnType", "R")
        Else
            textWriter.WriteElementString(STRVAR & "ReturnType", "O")
        End If
        If txtReceiptNo.Text <> "" Then textWriter.WriteElementString(STRVAR & "ReceiptNo", txtReceiptNo.Text)
        ' The original filing date is written only when the mask holds a valid date.
        If IsDate(mskRetDate.Text) Then textWriter.WriteElementString(STRVAR & "OrigRetFiledDate", _
                                      Format(CDate(mskRetDate.Text), "yyyy-MM-dd"))
        ' The same notice date is written a second time under NoticeDateUnderSec, under the same
        ' condition as NoticeDate above.
        If mskNoticeDate.Text <> "" And mskNoticeDate.Text <> "  /  /" Then
            textWriter.WriteElementString(STRVAR & "NoticeDateUnderSec", _
                Format(CDate(mskNoticeDate.Text), "yyyy-MM-dd"))
        End If
        ' Only "Non-Resident" and "R-NOR" get their own codes; any other text, blank included, is
        ' written as RES.
        Select Case cboResStatus.Text
            Case Is = "Non-Resident"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NRI")
            Case Is = "R-NOR"
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "NOR")
            Case Else
                textWriter.WriteElementString(STRVAR & "ResidentialStatus", "RES")
        End Select
        ' IIf works out both branches, which is harmless here because both are plain strings; only
        ' the exact text "Yes" gives Y.
        textWriter.WriteElementString(STRVAR & "NotifiedUs94AFlg", IIf(cbo94AYes.Text = "Yes", "Y", "N"))
        ' Payable is checked first. Payable 0 and refund 500 gives TR, payable 100 and refund 500
        ' gives TP, and both 0 or blank gives NT.
        If Val(txtTaxPayable.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TP")
        ElseIf Val(txtRefund.Text) > 0 Then
            textWriter.WriteElementString(STRVAR & "TaxStatus", "TR")
        Else
            textWriter.WriteElementString(STRVAR & "TaxStatus", "NT")
        End If
        ' With neither option checked no AsseseeRepFlg is written at all. With Yes checked, the
        ' AssesseeRep block appears only when a name is typed.
        If rdoYes.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "Y")
            If txtReprName.Text <> "" Then
                textWriter.WriteStartElement(STRVAR & "AssesseeRep")
                textWriter.WriteElementString(STRVAR & "RepName", txtReprName.Text)
                textWriter.WriteElementString(STRVAR & "RepAddress", txtReprAddress.Text)
                If mskReprPAN.Text <> "" Then textWriter.WriteElementString(STRVAR & "RepPAN", mskReprPAN.Text)
                textWriter.WriteEndElement()
            End If
        ElseIf rdoNo.Checked = True Then
            textWriter.WriteElementString(STRVAR & "AsseseeRepFlg", "N")
        End If
        ' Only the first character of the civil-code combo is written, and only when a value is
        ' chosen.
        If cboCivilCode.Text <> "" Then textWriter.WriteElementString(STRVAR & "PortugeseCC5A", Microsoft.VisualBasic.Left(cboCivilCode.Text, 1))
        ' Closes FilingStatus and then PartA_GEN1, returning the writer to the depth GenerateXML
        ' expects for the next part.
        textWriter.WriteEndElement()
        textWriter.WriteEndElement()
    End Sub

End Class
