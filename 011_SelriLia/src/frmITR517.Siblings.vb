Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR517 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR517

    ' From frmITR616 (frmITR616.26.vb).
    ''' <summary>
    ''' Copies the profit-and-loss section of a return file into the form. Summary amounts go to
    ''' fixed rows of sprPLAccount_Sheet1. Repeating description/amount pairs go to sprPLDetails1 to
    ''' sprPLDetails4. Only cells whose elements are present are written, so anything absent keeps
    ''' its current value. When a summary element appears twice, the later one's value is kept.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any statement that raises an error is skipped and the next one runs. A missing or short
        ' element therefore leaves the affected cell with its earlier value, and the import
        ' carries on silently. Code added below this line behaves the same way, and its errors
        ' will not reach the caller.
        On Error Resume Next
        ' Every summary value is written to this one column of the profit-and-loss grid; only the
        ' row changes from case to case.
        Dim colNum As Integer = 5

        ' The leading "//" finds the first element with this name anywhere in the document. nsmgr
        ' must resolve the prefix in strVar, or the lookup fails. With no match the method returns
        ' and nothing on the form changes.
        Dim xmlNode As XmlNode = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        If (xmlNode Is Nothing) Then
            Exit Sub
        End If

        ' Each detail grid keeps its own row counter. Grids 1 to 3 are written from row 0 without
        ' being cleared. If a grid already holds more rows than the file supplies, the extra old
        ' rows remain below the imported ones.
        Dim dtlRowIndex As Integer = 0
        Dim dtlRowIndex_OtherDtls As Integer = 0
        Dim dtlRowIndex_DetailsPL As Integer = 0
        Dim dtlRowIndex_Del_BadDoubtfulDebts As Integer = 0
        If xmlNode.HasChildNodes Then
            Dim childNode As XmlNode
            For J As Integer = 0 To xmlNode.ChildNodes.Count - 1
                childNode = xmlNode.ChildNodes(J)
                If Not childNode Is Nothing Then
                    ' The prefix in strVar is removed from each element name so the cases can
                    ' compare bare names. Replace removes the prefix wherever it occurs in the
                    ' name, not only at the start. Elements with no matching case are ignored.
                    Select Case childNode.Name.Replace(strVar, "")
                        Case "CreditsToPL"
                            If childNode.HasChildNodes Then
                                For K As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim grandChildNode As XmlNode = childNode.ChildNodes(K)
                                    Select Case grandChildNode.Name.Replace(strVar, "")
                                        Case "SaleOfGoods"
                                            ' Val reads only the leading numeric part of the text.
                                            ' "1500.75" gives 1500.75, and an empty or non-numeric
                                            ' value gives 0. "1,500" gives 1 because the comma
                                            ' stops the parse. Every amount below goes through the
                                            ' same conversion.
                                            sprPLAccount_Sheet1.Cells(2, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "SaleOfServices"
                                            sprPLAccount_Sheet1.Cells(3, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "OtherOperatingRevenueDtls"
                                            ' Grows the grid so that one empty row always stays
                                            ' below the last filled row, given at least one row to
                                            ' start with. For example, with RowCount 3, rows 0 and
                                            ' 1 are filled without change, and writing row 2
                                            ' raises RowCount to 4, leaving row 3 blank. All four
                                            ' detail grids use the same rule.
                                            If dtlRowIndex >= sprPLDetails1_Sheet1.RowCount - 1 Then sprPLDetails1_Sheet1.RowCount += 1
                                            ' Child 0 is taken as the description and stored as
                                            ' text; child 1 is taken as the amount. Both are read
                                            ' by position. OtherIncDtls, OtherExpensesDtls and
                                            ' BadDebtAmtDtls use the same pair layout.
                                            sprPLDetails1_Sheet1.Cells(dtlRowIndex, 0).Text = grandChildNode.ChildNodes(0).InnerText
                                            sprPLDetails1_Sheet1.Cells(dtlRowIndex, 1).Value = Val(grandChildNode.ChildNodes(1).InnerText)
                                            dtlRowIndex += 1
                                        Case "OperatingRevenueTotAmt"
                                            sprPLAccount_Sheet1.Cells(4, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "IntrstIncaseOfForeignComp"
                                            sprPLAccount_Sheet1.Cells(5, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "OtherFinanceServices"
                                            sprPLAccount_Sheet1.Cells(6, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "BusinessReceipts"
                                            sprPLAccount_Sheet1.Cells(7, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "ExciseCustomsVAT"
                                            If grandChildNode.HasChildNodes Then
                                                For L As Integer = 0 To grandChildNode.ChildNodes.Count - 1
                                                    Select Case grandChildNode.ChildNodes(L).Name.Replace(strVar, "")
                                                        Case "UnionExciseDuty"
                                                            ' The duty and tax breakdown fills rows 9 to 13. Row
                                                            ' 8 is never written by this import, and neither are
                                                            ' the other single rows skipped between groups
                                                            ' further down.
                                                            sprPLAccount_Sheet1.Cells(9, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ServiceTax"
                                                            sprPLAccount_Sheet1.Cells(10, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "VATorSaleTax"
                                                            sprPLAccount_Sheet1.Cells(11, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Cess"

                                                        Case "OthDutyTaxCess"
                                                            sprPLAccount_Sheet1.Cells(12, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "TotExciseCustomsVAT"
                                                            sprPLAccount_Sheet1.Cells(13, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        ' Continue For moves to the next child of the
                                                        ' innermost loop, so unrecognised elements inside
                                                        ' this group are skipped without touching any cell.
                                                        Case Else : Continue For
                                                    End Select
                                                Next
                                            End If
                                        Case "TotRevenueFrmOperations"
                                            sprPLAccount_Sheet1.Cells(14, colNum).Value = Val(grandChildNode.InnerText)
                                        Case "OthIncome"
                                            If grandChildNode.HasChildNodes Then
                                                For M As Integer = 0 To grandChildNode.ChildNodes.Count - 1
                                                    Select Case grandChildNode.ChildNodes(M).Name.Replace(strVar, "")
                                                        Case "InterestInc"
                                                            sprPLAccount_Sheet1.Cells(16, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "Dividends"
                                                            sprPLAccount_Sheet1.Cells(17, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "ProfitOnSaleFixedAsset"
                                                            sprPLAccount_Sheet1.Cells(18, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "ProfitOnInvChrSTT"
                                                            sprPLAccount_Sheet1.Cells(19, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "ProfitOnOthInv"
                                                            sprPLAccount_Sheet1.Cells(20, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "RentInc"
                                                            sprPLAccount_Sheet1.Cells(21, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "Comissions"
                                                            sprPLAccount_Sheet1.Cells(22, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "ProfitOnCurrFluct"
                                                            sprPLAccount_Sheet1.Cells(23, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "ProfitOnAgriIncome"
                                                            sprPLAccount_Sheet1.Cells(24, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)

                                                        Case "OtherIncDtls"
                                                            ' Other-income detail rows go to their own grid.
                                                            ' They do not change any summary cell on
                                                            ' sprPLAccount_Sheet1.
                                                            If dtlRowIndex_OtherDtls >= sprPLDetails2_Sheet1.RowCount - 1 Then sprPLDetails2_Sheet1.RowCount += 1
                                                            sprPLDetails2_Sheet1.Cells(dtlRowIndex_OtherDtls, 0).Text = grandChildNode.ChildNodes(M).ChildNodes(0).InnerText
                                                            sprPLDetails2_Sheet1.Cells(dtlRowIndex_OtherDtls, 1).Value = Val(grandChildNode.ChildNodes(M).ChildNodes(1).InnerText)
                                                            dtlRowIndex_OtherDtls += 1

                                                        Case "MiscOthIncome"

                                                            sprPLAccount_Sheet1.Cells(25, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case "TotOthIncome"
                                                            sprPLAccount_Sheet1.Cells(26, colNum).Value = Val(grandChildNode.ChildNodes(M).InnerText)
                                                        Case Else : Continue For
                                                    End Select
                                                Next
                                            End If
                                        Case "ClosingStockDtls"
                                            If grandChildNode.HasChildNodes Then
                                                For N As Integer = 0 To grandChildNode.ChildNodes.Count - 1
                                                    Select Case grandChildNode.ChildNodes(N).Name.Replace(strVar, "")
                                                        Case "RawMaterial"
                                                            sprPLAccount_Sheet1.Cells(28, colNum).Value = Val(grandChildNode.ChildNodes(N).InnerText)
                                                        Case "WorkInProgress"
                                                            sprPLAccount_Sheet1.Cells(29, colNum).Value = Val(grandChildNode.ChildNodes(N).InnerText)
                                                        Case "FinishedGoods"
                                                            sprPLAccount_Sheet1.Cells(30, colNum).Value = Val(grandChildNode.ChildNodes(N).InnerText)
                                                        Case "ClosingStock"
                                                            sprPLAccount_Sheet1.Cells(31, colNum).Value = Val(grandChildNode.ChildNodes(N).InnerText)
                                                        Case Else : Continue For
                                                    End Select
                                                Next
                                            End If
                                        Case "TotCreditsToPL"
                                            sprPLAccount_Sheet1.Cells(32, colNum).Value = Val(grandChildNode.InnerText)
                                        Case Else : Continue For
                                    End Select
                                Next
                            End If
                        ' Debit rows start at 34. Row 33 lies between the last credit row and the
                        ' first debit row and is not written.
                        Case "DebitsToPL"
                            If childNode.HasChildNodes Then
                                For K As Integer = 0 To childNode.ChildNodes.Count - 1
                                    Dim grandChildNode As XmlNode = childNode.ChildNodes(K)
                                    Select Case grandChildNode.Name.Replace(strVar, "")
                                        Case "DebitPlAcnt"
                                            If grandChildNode.HasChildNodes Then
                                                For L As Integer = 0 To grandChildNode.ChildNodes.Count - 1
                                                    Select Case grandChildNode.ChildNodes(L).Name.Replace(strVar, "")
                                                        Case "OpeningStockDtls"
                                                            ' The four opening-stock values are taken by
                                                            ' position, not by element name. They land in rows
                                                            ' 34 to 37 in the right order only if the file lists
                                                            ' them in that order. The same positional rule
                                                            ' applies to every block below that reads
                                                            ' ChildNodes(n) by number.
                                                            sprPLAccount_Sheet1.Cells(34, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(35, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(36, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(37, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(3).InnerText)
                                                        Case "Purchases"
                                                            sprPLAccount_Sheet1.Cells(38, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "DutyTaxPay"
                                                            ' DutyTaxPay holds its values one level deeper: the
                                                            ' eight amounts are the children of its first child,
                                                            ' mapped in order to rows 40 to 47. RatesTaxesPays
                                                            ' has the same shape and fills rows 104 to 109.
                                                            sprPLAccount_Sheet1.Cells(40, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(41, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(42, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(43, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(44, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(45, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(5).InnerText)
                                                            sprPLAccount_Sheet1.Cells(46, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(6).InnerText)
                                                            sprPLAccount_Sheet1.Cells(47, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(7).InnerText)
                                                        Case "Freight"
                                                            sprPLAccount_Sheet1.Cells(48, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ConsumptionOfStores"
                                                            sprPLAccount_Sheet1.Cells(49, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "PowerFuel"
                                                            sprPLAccount_Sheet1.Cells(50, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "RentExpdr"
                                                            sprPLAccount_Sheet1.Cells(51, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "RepairsBldg"
                                                            sprPLAccount_Sheet1.Cells(52, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "RepairMach"
                                                            sprPLAccount_Sheet1.Cells(53, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "EmployeeComp"
                                                            ' The thirteen EmployeeComp children map by position
                                                            ' to rows 55 to 67. Child 11 is the yes/no flag
                                                            ' handled below.
                                                            sprPLAccount_Sheet1.Cells(55, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(56, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(57, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(58, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(59, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(60, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(5).InnerText)
                                                            sprPLAccount_Sheet1.Cells(61, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(6).InnerText)
                                                            sprPLAccount_Sheet1.Cells(62, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(7).InnerText)
                                                            sprPLAccount_Sheet1.Cells(63, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(8).InnerText)
                                                            sprPLAccount_Sheet1.Cells(64, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(9).InnerText)
                                                            sprPLAccount_Sheet1.Cells(65, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(10).InnerText)
                                                            ' Only the exact upper-case text "Y" shows as "Yes";
                                                            ' "y", "Yes" or any other value shows as "No". This
                                                            ' cell receives text rather than a number, unlike
                                                            ' the rows around it.
                                                            If grandChildNode.ChildNodes(L).ChildNodes(11).InnerText = "Y" Then
                                                                sprPLAccount_Sheet1.Cells(66, colNum).Text = "Yes"
                                                            Else
                                                                sprPLAccount_Sheet1.Cells(66, colNum).Text = "No"
                                                            End If

                                                            sprPLAccount_Sheet1.Cells(67, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(12).InnerText)
                                                        Case "Insurances"
                                                            ' The five insurance amounts map by position to rows
                                                            ' 69 to 73. Their element names are not checked.
                                                            sprPLAccount_Sheet1.Cells(69, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(70, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(71, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(72, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(73, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(4).InnerText)
                                                        Case "StaffWelfareExp"
                                                            sprPLAccount_Sheet1.Cells(74, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Entertainment"
                                                            sprPLAccount_Sheet1.Cells(75, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Hospitality"
                                                            sprPLAccount_Sheet1.Cells(76, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Conference"
                                                            sprPLAccount_Sheet1.Cells(77, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "SalePromoExp"
                                                            sprPLAccount_Sheet1.Cells(78, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Advertisement"
                                                            sprPLAccount_Sheet1.Cells(79, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "CommissionExpdrDtls"
                                                            ' The commission, royalty and
                                                            ' professional-consultancy blocks each map three
                                                            ' positional children to three consecutive rows: 81
                                                            ' to 83, 85 to 87, and 89 to 91.
                                                            sprPLAccount_Sheet1.Cells(81, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(82, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(83, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                        Case "RoyalityDtls"
                                                            sprPLAccount_Sheet1.Cells(85, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(86, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(87, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                        Case "ProfessionalConstDtls"
                                                            sprPLAccount_Sheet1.Cells(89, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(90, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(91, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                        Case "HotelBoardLodge"
                                                            sprPLAccount_Sheet1.Cells(92, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "TravelExp"
                                                            sprPLAccount_Sheet1.Cells(93, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ForeignTravelExp"
                                                            sprPLAccount_Sheet1.Cells(94, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ConveyanceExp"
                                                            sprPLAccount_Sheet1.Cells(95, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "TelephoneExp"
                                                            sprPLAccount_Sheet1.Cells(96, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "GuestHouseExp"
                                                            sprPLAccount_Sheet1.Cells(97, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ClubExp"
                                                            sprPLAccount_Sheet1.Cells(98, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "FestivalCelebExp"
                                                            sprPLAccount_Sheet1.Cells(99, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Scholarship"
                                                            sprPLAccount_Sheet1.Cells(100, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Gift"
                                                            sprPLAccount_Sheet1.Cells(101, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Donation"
                                                            sprPLAccount_Sheet1.Cells(102, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "RatesTaxesPays"
                                                            sprPLAccount_Sheet1.Cells(104, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(105, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(106, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(107, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(108, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(4).InnerText)
                                                            sprPLAccount_Sheet1.Cells(109, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).ChildNodes(5).InnerText)
                                                        Case "AuditFee"
                                                            sprPLAccount_Sheet1.Cells(110, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "OtherExpensesDtls"
                                                            ' Each OtherExpensesDtls element adds one row to
                                                            ' sprPLDetails3. The OtherExpenses total in row 111
                                                            ' is read from its own element and is not computed
                                                            ' from these rows.
                                                            If dtlRowIndex_DetailsPL >= sprPLDetails3_Sheet1.RowCount - 1 Then sprPLDetails3_Sheet1.RowCount += 1
                                                            sprPLDetails3_Sheet1.Cells(dtlRowIndex_DetailsPL, 0).Text = grandChildNode.ChildNodes(L).ChildNodes(0).InnerText
                                                            sprPLDetails3_Sheet1.Cells(dtlRowIndex_DetailsPL, 1).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            dtlRowIndex_DetailsPL += 1
                                                        Case "OtherExpenses"
                                                            sprPLAccount_Sheet1.Cells(111, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "BadDebtDtls"
                                                            ' j1 restarts at 0 for each BadDebtDtls element, so
                                                            ' a second such element clears and overwrites the
                                                            ' grid rather than appending to it.
                                                            Dim j1 As Integer = 0
                                                            ' Unlike the other three detail grids, this one is
                                                            ' cleared before it is refilled, so no rows from an
                                                            ' earlier import survive. The clear also happens
                                                            ' when BadDebtDtls has no children. In that case
                                                            ' cell 112 is not reset and keeps its old value.
                                                            sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.RowCount - 1, sprPLDetails4_Sheet1.ColumnCount - 1, True)
                                                            If grandChildNode.ChildNodes(L).HasChildNodes Then
                                                                ' The reset happens before any child is read. A
                                                                ' BadDebtDtls element that holds only the summary
                                                                ' elements and no amount rows still leaves cell 112
                                                                ' at 0.
                                                                sprPLAccount_Sheet1.Cells(112, colNum).Value = 0
                                                                For J2 As Integer = 0 To grandChildNode.ChildNodes(L).ChildNodes.Count - 1
                                                                    Select Case grandChildNode.ChildNodes(L).ChildNodes(J2).Name.Replace(strVar, "")
                                                                        Case "BadDebtAmtDtls"
                                                                            ' Same spare-row rule as the other detail grids,
                                                                            ' counted with j1 instead of a method-level counter.
                                                                            If j1 >= sprPLDetails4_Sheet1.RowCount - 1 Then sprPLDetails4_Sheet1.RowCount += 1
                                                                            sprPLDetails4_Sheet1.Cells(j1, 0).Text = grandChildNode.ChildNodes(L).ChildNodes(J2).ChildNodes(0).InnerText
                                                                            sprPLDetails4_Sheet1.Cells(j1, 1).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(J2).ChildNodes(1).InnerText)
                                                                            ' Cell 112 is rebuilt as the running sum of every
                                                                            ' BadDebtAmtDtls amount, whatever total the file
                                                                            ' itself may carry. For example, entries of 5000 and
                                                                            ' 2500 give 7500. The reset to 0 above keeps a
                                                                            ' repeated import from adding onto the old total.
                                                                            sprPLAccount_Sheet1.Cells(112, colNum).Value = sprPLAccount_Sheet1.Cells(112, colNum).Value + Val(grandChildNode.ChildNodes(L).ChildNodes(J2).ChildNodes(1).InnerText)
                                                                            j1 += 1
                                                                        Case "OthersWherePANNotAvlble"
                                                                            sprPLAccount_Sheet1.Cells(113, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(J2).InnerText)
                                                                        Case "OthersAmtLt1Lakh"
                                                                            sprPLAccount_Sheet1.Cells(114, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(J2).InnerText)
                                                                        Case "BadDebt"
                                                                            sprPLAccount_Sheet1.Cells(115, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(J2).InnerText)
                                                                        Case Else : Continue For
                                                                    End Select
                                                                Next
                                                            End If
                                                        Case "ProvForBadDoubtDebt"
                                                            sprPLAccount_Sheet1.Cells(116, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "OthProvisionsExpdr"
                                                            sprPLAccount_Sheet1.Cells(117, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "PBIDTA"
                                                            sprPLAccount_Sheet1.Cells(118, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "InterestExpdrtDtls"
                                                            ' The three interest amounts are taken by position
                                                            ' into rows 120 to 122. Row 119 is left as it is.
                                                            sprPLAccount_Sheet1.Cells(120, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(121, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(122, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                        Case "DepreciationAmort"
                                                            sprPLAccount_Sheet1.Cells(123, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "PBT"
                                                            sprPLAccount_Sheet1.Cells(124, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)

                                                        Case Else : Continue For
                                                    End Select
                                                Next
                                            End If
                                        ' TaxProvAppr is read as a sibling of DebitPlAcnt inside
                                        ' DebitsToPL. Its rows 125 to 136 continue directly after
                                        ' the PBT row.
                                        Case "TaxProvAppr"
                                            If grandChildNode.HasChildNodes Then
                                                For L As Integer = 0 To grandChildNode.ChildNodes.Count - 1
                                                    Select Case grandChildNode.ChildNodes(L).Name.Replace(strVar, "")
                                                        Case "ProvForCurrTax"
                                                            sprPLAccount_Sheet1.Cells(125, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ProvDefTax"
                                                            sprPLAccount_Sheet1.Cells(126, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "ProfitAfterTax"
                                                            sprPLAccount_Sheet1.Cells(127, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "BalBFPrevYr"
                                                            sprPLAccount_Sheet1.Cells(128, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "AmtAvlAppr"
                                                            sprPLAccount_Sheet1.Cells(129, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case "Appropriations"
                                                            ' The five appropriation amounts are taken by
                                                            ' position into rows 131 to 135. Row 130 is not
                                                            ' written.
                                                            sprPLAccount_Sheet1.Cells(131, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(0).InnerText)
                                                            sprPLAccount_Sheet1.Cells(132, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(1).InnerText)
                                                            sprPLAccount_Sheet1.Cells(133, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(2).InnerText)
                                                            sprPLAccount_Sheet1.Cells(134, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(3).InnerText)
                                                            sprPLAccount_Sheet1.Cells(135, colNum).Value = Val(grandChildNode.ChildNodes(L).ChildNodes(4).InnerText)
                                                        Case "PartnerAccBalTrf"
                                                            sprPLAccount_Sheet1.Cells(136, colNum).Value = Val(grandChildNode.ChildNodes(L).InnerText)
                                                        Case Else : Continue For
                                                    End Select
                                                Next
                                            End If
                                    End Select
                                Next
                            End If
                        Case "NoBooksOfAccPL"
                            ' The four children of NoBooksOfAccPL map by position to rows 138 to
                            ' 141, whatever their element names are.
                            sprPLAccount_Sheet1.Cells(138, colNum).Value = Val(childNode.ChildNodes(0).InnerText)
                            sprPLAccount_Sheet1.Cells(139, colNum).Value = Val(childNode.ChildNodes(1).InnerText)
                            sprPLAccount_Sheet1.Cells(140, colNum).Value = Val(childNode.ChildNodes(2).InnerText)
                            sprPLAccount_Sheet1.Cells(141, colNum).Value = Val(childNode.ChildNodes(3).InnerText)
                    End Select
                End If
            Next

        End If
    End Sub

    ' From frmITR516 (frmITR516.5.vb).
    Dim blnSaveReturn As Boolean

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

End Class
