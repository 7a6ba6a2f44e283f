Imports System.Xml
Imports System.IO
Imports FarPoint.Win.Spread
Imports Microsoft.Office.Interop
Imports CrystalDecisions.CrystalReports.Engine

' Members that frmITR516 calls and lacks, taken from the sibling ITR forms that hold them (named above each).
Partial Class frmITR516

    ' From frmITR6 (frmITR6.23.vb).
    ''' <summary>
    ''' Fills the profit and loss grid and its four detail grids from the section named by strVar
    ''' and RootNodeName. Scalar figures overwrite cells, so a repeated element leaves the last
    ''' value, while detail elements append rows in document order. Rows never written here, such as
    ''' 8, 15 and 27, are left as they are.
    ''' </summary>
    Private Sub ImportPartA_PL(ByRef XmlDoc As XmlDocument, ByVal strVar As String, ByVal RootNodeName As String, ByRef nsmgr As XmlNamespaceManager)
        ' Any exception, such as a missing child element or an index past the end of a node list,
        ' skips only the failing statement and the import carries on. A malformed return therefore
        ' leaves those cells with their previous contents instead of stopping, and no error
        ' reaches the caller.
        On Error Resume Next
        Dim RowIndex As Integer
        ' Passed as the column argument of Cells(row, column), so every figure of this import goes
        ' into column 5 and the first argument picks the line of the statement.
        RowIndex = 5
        Dim Nd As XmlNode

        ' strVar is both prepended here and stripped from every child name below, so it must be
        ' the exact prefix text as it appears in node names. Any prefix it carries must be
        ' declared in nsmgr for this query to match. The first matching node anywhere in the
        ' document is used.
        Nd = XmlDoc.SelectSingleNode("//" & strVar & RootNodeName, nsmgr)
        ' When the section is absent nothing is written, and all grids keep their current values.
        If Nd Is Nothing Then Exit Sub
        ' Next free row in detail grids 1 to 3. Each counter starts at 0 on every call, so an
        ' import always writes from the top row of each grid.
        Dim sprPno1 As Integer = 0
        Dim sprPno2 As Integer = 0
        Dim sprPno3 As Integer = 0
        Dim sprPno4 As Integer = 0

        Dim CldNd As XmlNode

        If Nd.HasChildNodes Then
            For i As Integer = 0 To Nd.ChildNodes.Count - 1
                CldNd = Nd.ChildNodes(i)
                If CldNd Is Nothing Then Continue For
                ' Replace removes every occurrence of strVar in the name, not only a leading one.
                ' Nodes whose name matches no case, such as comments, are skipped.
                Select Case CldNd.Name.Replace(strVar, "")
                    Case "CreditsToPL"
                        If CldNd.HasChildNodes Then
                            For j As Integer = 0 To CldNd.ChildNodes.Count - 1
                                Dim ChildCldNd As XmlNode = CldNd.ChildNodes(j)
                                Select Case ChildCldNd.Name.Replace(strVar, "")
                                    Case "SaleOfGoods"
                                        ' Val parses only the leading number, with a period as the
                                        ' decimal point, and returns 0 for empty or non-numeric
                                        ' text. For example, "1,000" becomes 1, so amounts must be
                                        ' written without grouping separators.
                                        sprPLAccount_Sheet1.Cells(2, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "SaleOfServices"
                                        sprPLAccount_Sheet1.Cells(3, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "OtherOperatingRevenueDtls"
                                        ' Grows the grid whenever the next write would land on its
                                        ' last row, so one empty row always stays at the bottom:
                                        ' with 3 rows, writing index 2 raises the count to 4. Rows
                                        ' below the last imported entry are not cleared and keep
                                        ' any earlier contents.
                                        If sprPno1 >= sprPLDetails1_Sheet1.RowCount - 1 Then
                                            sprPLDetails1_Sheet1.RowCount += 1
                                        End If
                                        ' Description and amount are taken by position, first and
                                        ' second child, not by element name, so the file must keep
                                        ' that order.
                                        sprPLDetails1_Sheet1.Cells(sprPno1, 0).Text = ChildCldNd.ChildNodes(0).InnerText
                                        sprPLDetails1_Sheet1.Cells(sprPno1, 1).Value = Val(ChildCldNd.ChildNodes(1).InnerText)
                                        sprPno1 = sprPno1 + 1
                                    Case "OperatingRevenueTotAmt"
                                        sprPLAccount_Sheet1.Cells(4, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "IntrstIncaseOfForeignComp"
                                        sprPLAccount_Sheet1.Cells(5, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "OtherFinanceServices"
                                        sprPLAccount_Sheet1.Cells(6, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "BusinessReceipts"
                                        sprPLAccount_Sheet1.Cells(7, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "ExciseCustomsVAT"
                                        If ChildCldNd.HasChildNodes Then
                                            For K As Integer = 0 To ChildCldNd.ChildNodes.Count - 1

                                                ' Names at this level are matched after the same
                                                ' prefix stripping as the outer levels.
                                                Select Case ChildCldNd.ChildNodes(K).Name.Replace(strVar, "")
                                                    Case "UnionExciseDuty"
                                                        sprPLAccount_Sheet1.Cells(9, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ServiceTax"
                                                        sprPLAccount_Sheet1.Cells(10, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "VATorSaleTax"
                                                        sprPLAccount_Sheet1.Cells(11, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "Cess"
                                                    Case "OthDutyTaxCess"
                                                        sprPLAccount_Sheet1.Cells(12, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "TotExciseCustomsVAT"
                                                        sprPLAccount_Sheet1.Cells(13, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)

                                                End Select
                                            Next
                                        End If
                                    Case "TotRevenueFrmOperations"
                                        sprPLAccount_Sheet1.Cells(14, RowIndex).Value = Val(ChildCldNd.InnerText)
                                    Case "OthIncome"
                                        If ChildCldNd.HasChildNodes Then
                                            For K As Integer = 0 To ChildCldNd.ChildNodes.Count - 1
                                                Select Case ChildCldNd.ChildNodes(K).Name.Replace(strVar, "")
                                                    Case "InterestInc"
                                                        sprPLAccount_Sheet1.Cells(16, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "Dividends"
                                                        sprPLAccount_Sheet1.Cells(17, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ProfitOnSaleFixedAsset"
                                                        sprPLAccount_Sheet1.Cells(18, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ProfitOnInvChrSTT"
                                                        sprPLAccount_Sheet1.Cells(19, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ProfitOnOthInv"
                                                        sprPLAccount_Sheet1.Cells(20, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "RentInc"
                                                        sprPLAccount_Sheet1.Cells(21, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "Comissions"
                                                        sprPLAccount_Sheet1.Cells(22, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ProfitOnCurrFluct"
                                                        sprPLAccount_Sheet1.Cells(23, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ProfitOnAgriIncome"
                                                        sprPLAccount_Sheet1.Cells(24, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "OtherIncDtls"
                                                        ' Same growth rule as the operating revenue grid:
                                                        ' one spare row is kept at the bottom, and rows past
                                                        ' the last imported entry are not cleared.
                                                        If sprPno2 >= sprPLDetails2_Sheet1.RowCount - 1 Then
                                                            sprPLDetails2_Sheet1.RowCount += 1
                                                        End If
                                                        sprPLDetails2_Sheet1.Cells(sprPno2, 0).Text = ChildCldNd.ChildNodes(K).ChildNodes(0).InnerText
                                                        sprPLDetails2_Sheet1.Cells(sprPno2, 1).Value = Val(ChildCldNd.ChildNodes(K).ChildNodes(1).InnerText)
                                                        sprPno2 = sprPno2 + 1
                                                    Case "MiscOthIncome"
                                                        sprPLAccount_Sheet1.Cells(25, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "TotOthIncome"
                                                        sprPLAccount_Sheet1.Cells(26, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                End Select
                                            Next
                                        End If
                                    Case "ClosingStockDtls"
                                        If ChildCldNd.HasChildNodes Then
                                            For K As Integer = 0 To ChildCldNd.ChildNodes.Count - 1
                                                Select Case ChildCldNd.ChildNodes(K).Name.Replace(strVar, "")
                                                    Case "RawMaterial"
                                                        sprPLAccount_Sheet1.Cells(28, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "WorkInProgress"
                                                        sprPLAccount_Sheet1.Cells(29, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "FinishedGoods"
                                                        sprPLAccount_Sheet1.Cells(30, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                    Case "ClosingStock"
                                                        sprPLAccount_Sheet1.Cells(31, RowIndex).Value = Val(ChildCldNd.ChildNodes(K).InnerText)
                                                End Select
                                            Next
                                        End If
                                    Case "TotCreditsToPL"
                                        sprPLAccount_Sheet1.Cells(32, RowIndex).Value = Val(ChildCldNd.InnerText)
                                End Select
                            Next
                        End If
                    Case "DebitsToPL"
                        If CldNd.HasChildNodes Then
                            For s As Integer = 0 To CldNd.ChildNodes.Count - 1
                                Dim ChldCldNd As XmlNode = CldNd.ChildNodes(s)
                                Select Case ChldCldNd.Name.Replace(strVar, "")
                                    ' Only DebitPlAcnt and TaxProvAppr are read under DebitsToPL;
                                    ' any other child is ignored.
                                    Case "DebitPlAcnt"


                                        If ChldCldNd.HasChildNodes Then
                                            For k As Integer = 0 To ChldCldNd.ChildNodes.Count - 1
                                                Select Case ChldCldNd.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "OpeningStockDtls"
                                                        ' The four opening stock figures are read by
                                                        ' position into rows 34 to 37. A missing child makes
                                                        ' only that one assignment fail and be skipped.
                                                        sprPLAccount_Sheet1.Cells(34, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(35, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(36, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(37, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(3).InnerText)
                                                    Case "Purchases"
                                                        sprPLAccount_Sheet1.Cells(38, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "DutyTaxPay"
                                                        ' The duty figures sit one level deeper, under the
                                                        ' first child of DutyTaxPay, and its eight children
                                                        ' map in order to rows 40 to 47.
                                                        sprPLAccount_Sheet1.Cells(40, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(41, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(42, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(43, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(3).InnerText)
                                                        sprPLAccount_Sheet1.Cells(44, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(4).InnerText)
                                                        sprPLAccount_Sheet1.Cells(45, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(5).InnerText)
                                                        sprPLAccount_Sheet1.Cells(46, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(6).InnerText)
                                                        sprPLAccount_Sheet1.Cells(47, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(7).InnerText)
                                                    Case "Freight"
                                                        sprPLAccount_Sheet1.Cells(48, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ConsumptionOfStores"
                                                        sprPLAccount_Sheet1.Cells(49, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "PowerFuel"
                                                        sprPLAccount_Sheet1.Cells(50, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "RentExpdr"
                                                        sprPLAccount_Sheet1.Cells(51, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "RepairsBldg"
                                                        sprPLAccount_Sheet1.Cells(52, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "RepairMach"
                                                        sprPLAccount_Sheet1.Cells(53, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "EmployeeComp"
                                                        ' The thirteen children map by position: the first
                                                        ' eleven go to rows 55 to 65, the twelfth sets the
                                                        ' flag in row 66 and the thirteenth goes to row 67.
                                                        sprPLAccount_Sheet1.Cells(55, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(56, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(57, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(58, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(3).InnerText)
                                                        sprPLAccount_Sheet1.Cells(59, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(4).InnerText)
                                                        sprPLAccount_Sheet1.Cells(60, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(5).InnerText)
                                                        sprPLAccount_Sheet1.Cells(61, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(6).InnerText)
                                                        sprPLAccount_Sheet1.Cells(62, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(7).InnerText)
                                                        sprPLAccount_Sheet1.Cells(63, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(8).InnerText)
                                                        sprPLAccount_Sheet1.Cells(64, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(9).InnerText)
                                                        sprPLAccount_Sheet1.Cells(65, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(10).InnerText)
                                                        ' Only an exact, case-sensitive "Y" shows "Yes"; any
                                                        ' other text, including "y" or an empty value, shows
                                                        ' "No".
                                                        If (ChldCldNd.ChildNodes(k).ChildNodes(11).InnerText = "Y") Then
                                                            sprPLAccount_Sheet1.Cells(66, RowIndex).Text = "Yes"
                                                        Else
                                                            sprPLAccount_Sheet1.Cells(66, RowIndex).Text = "No"
                                                        End If
                                                        sprPLAccount_Sheet1.Cells(67, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(12).InnerText)
                                                    Case "Insurances"
                                                        ' Five insurance figures are read by position into
                                                        ' rows 69 to 73.
                                                        sprPLAccount_Sheet1.Cells(69, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(70, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(71, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(72, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(3).InnerText)
                                                        sprPLAccount_Sheet1.Cells(73, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(4).InnerText)
                                                    Case "StaffWelfareExp"
                                                        sprPLAccount_Sheet1.Cells(74, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Entertainment"
                                                        sprPLAccount_Sheet1.Cells(75, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Hospitality"
                                                        sprPLAccount_Sheet1.Cells(76, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Conference"
                                                        sprPLAccount_Sheet1.Cells(77, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "SalePromoExp"
                                                        sprPLAccount_Sheet1.Cells(78, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Advertisement"
                                                        sprPLAccount_Sheet1.Cells(79, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "CommissionExpdrDtls"
                                                        ' Three figures are read by position into rows 81 to
                                                        ' 83; royalty, professional fees and interest below
                                                        ' follow the same three-child layout.
                                                        sprPLAccount_Sheet1.Cells(81, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(82, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(83, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                    Case "RoyalityDtls"
                                                        sprPLAccount_Sheet1.Cells(85, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(86, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(87, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                    Case "ProfessionalConstDtls"
                                                        sprPLAccount_Sheet1.Cells(89, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(90, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(91, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                    Case "HotelBoardLodge"
                                                        sprPLAccount_Sheet1.Cells(92, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "TravelExp"
                                                        sprPLAccount_Sheet1.Cells(93, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ForeignTravelExp"
                                                        sprPLAccount_Sheet1.Cells(94, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ConveyanceExp"
                                                        sprPLAccount_Sheet1.Cells(95, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "TelephoneExp"
                                                        sprPLAccount_Sheet1.Cells(96, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "GuestHouseExp"
                                                        sprPLAccount_Sheet1.Cells(97, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ClubExp"
                                                        sprPLAccount_Sheet1.Cells(98, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "FestivalCelebExp"
                                                        sprPLAccount_Sheet1.Cells(99, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Scholarship"
                                                        sprPLAccount_Sheet1.Cells(100, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Gift"
                                                        sprPLAccount_Sheet1.Cells(101, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Donation"
                                                        sprPLAccount_Sheet1.Cells(102, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "RatesTaxesPays"
                                                        ' As with DutyTaxPay, the six figures come from the
                                                        ' children of the first child, in order, into rows
                                                        ' 104 to 109.
                                                        sprPLAccount_Sheet1.Cells(104, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(105, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(106, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(107, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(3).InnerText)
                                                        sprPLAccount_Sheet1.Cells(108, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(4).InnerText)
                                                        sprPLAccount_Sheet1.Cells(109, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).ChildNodes(5).InnerText)
                                                    Case "AuditFee"
                                                        sprPLAccount_Sheet1.Cells(110, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "OtherExpensesDtls"
                                                        ' Same growth rule as the other detail grids, so
                                                        ' rows past the last imported entry keep earlier
                                                        ' contents.
                                                        If sprPno3 >= sprPLDetails3_Sheet1.RowCount - 1 Then
                                                            sprPLDetails3_Sheet1.RowCount += 1
                                                        End If
                                                        sprPLDetails3_Sheet1.Cells(sprPno3, 0).Text = ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText
                                                        sprPLDetails3_Sheet1.Cells(sprPno3, 1).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPno3 = sprPno3 + 1
                                                    Case "OtherExpenses"
                                                        sprPLAccount_Sheet1.Cells(111, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "BadDebtDtls"
                                                        ' Restarts at the top of the bad debt grid for each
                                                        ' BadDebtDtls element, so a later such element
                                                        ' clears and replaces the rows of an earlier one.
                                                        Dim sprRowInd As Integer = 0
                                                        ' The bad debt grid is the only detail grid emptied
                                                        ' before refilling, and the last argument limits the
                                                        ' clear to cell data so formatting stays. This runs
                                                        ' even when the element has no children, while row
                                                        ' 112 is reset only inside the block below. An empty
                                                        ' BadDebtDtls element therefore clears the grid but
                                                        ' keeps the old total.
                                                        sprPLDetails4_Sheet1.ClearRange(0, 0, sprPLDetails4_Sheet1.RowCount - 1, sprPLDetails4_Sheet1.ColumnCount - 1, True)

                                                        If ChldCldNd.ChildNodes(k).HasChildNodes Then
                                                            ' Set to 0 before the loop so the amounts below add
                                                            ' up from zero rather than onto a value left from an
                                                            ' earlier import.
                                                            sprPLAccount_Sheet1.Cells(112, RowIndex).Value = 0
                                                            For m As Integer = 0 To ChldCldNd.ChildNodes(k).ChildNodes.Count - 1
                                                                Select Case ChldCldNd.ChildNodes(k).ChildNodes(m).Name.Replace(strVar, "")

                                                                    Case "BadDebtAmtDtls"
                                                                        ' Same growth rule as the other detail grids, but
                                                                        ' this grid was cleared above, so no stale rows
                                                                        ' remain below the imported entries.
                                                                        If sprRowInd >= sprPLDetails4_Sheet1.RowCount - 1 Then
                                                                            sprPLDetails4_Sheet1.RowCount += 1
                                                                        End If
                                                                        sprPLDetails4_Sheet1.Cells(sprRowInd, 0).Text = ChldCldNd.ChildNodes(k).ChildNodes(m).ChildNodes(0).InnerText
                                                                        sprPLDetails4_Sheet1.Cells(sprRowInd, 1).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(m).ChildNodes(1).InnerText)
                                                                        ' Row 112 is a running sum of the individual
                                                                        ' amounts, not a value read from the file; two
                                                                        ' entries of 5000 and 2500 leave 7500. It depends on
                                                                        ' the reset to 0 above, because the cell is added to
                                                                        ' rather than assigned.
                                                                        sprPLAccount_Sheet1.Cells(112, RowIndex).Value = sprPLAccount_Sheet1.Cells(112, RowIndex).Value + Val(ChldCldNd.ChildNodes(k).ChildNodes(m).ChildNodes(1).InnerText)
                                                                        sprRowInd = sprRowInd + 1
                                                                    Case "OthersWherePANNotAvlble"
                                                                        sprPLAccount_Sheet1.Cells(113, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(m).InnerText)
                                                                    Case "OthersAmtLt1Lakh"
                                                                        sprPLAccount_Sheet1.Cells(114, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(m).InnerText)
                                                                    Case "BadDebt"
                                                                        sprPLAccount_Sheet1.Cells(115, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(m).InnerText)
                                                                End Select
                                                            Next
                                                        End If

                                                    Case "ProvForBadDoubtDebt"
                                                        sprPLAccount_Sheet1.Cells(116, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "OthProvisionsExpdr"
                                                        sprPLAccount_Sheet1.Cells(117, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "PBIDTA"
                                                        sprPLAccount_Sheet1.Cells(118, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "InterestExpdrtDtls"
                                                        sprPLAccount_Sheet1.Cells(120, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(121, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(122, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)

                                                    Case "DepreciationAmort"
                                                        sprPLAccount_Sheet1.Cells(123, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "PBT"
                                                        sprPLAccount_Sheet1.Cells(124, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If

                                    Case "TaxProvAppr"
                                        If ChldCldNd.HasChildNodes Then
                                            For k As Integer = 0 To ChldCldNd.ChildNodes.Count - 1
                                                Select Case ChldCldNd.ChildNodes(k).Name.Replace(strVar, "")
                                                    Case "ProvForCurrTax"
                                                        sprPLAccount_Sheet1.Cells(125, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ProvDefTax"
                                                        sprPLAccount_Sheet1.Cells(126, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "ProfitAfterTax"
                                                        sprPLAccount_Sheet1.Cells(127, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "BalBFPrevYr"
                                                        sprPLAccount_Sheet1.Cells(128, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "AmtAvlAppr"
                                                        sprPLAccount_Sheet1.Cells(129, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                    Case "Appropriations"
                                                        ' Five appropriation figures are read by position
                                                        ' into rows 131 to 135.
                                                        sprPLAccount_Sheet1.Cells(131, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(0).InnerText)
                                                        sprPLAccount_Sheet1.Cells(132, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(1).InnerText)
                                                        sprPLAccount_Sheet1.Cells(133, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(2).InnerText)
                                                        sprPLAccount_Sheet1.Cells(134, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(3).InnerText)
                                                        sprPLAccount_Sheet1.Cells(135, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).ChildNodes(4).InnerText)
                                                    Case "PartnerAccBalTrf"
                                                        sprPLAccount_Sheet1.Cells(136, RowIndex).Value = Val(ChldCldNd.ChildNodes(k).InnerText)
                                                End Select
                                            Next
                                        End If
                                End Select

                            Next s
                        End If
                    Case "NoBooksOfAccPL"
                        ' These four figures are direct children of the section node, read by
                        ' position into rows 138 to 141.
                        sprPLAccount_Sheet1.Cells(138, RowIndex).Value = Val(CldNd.ChildNodes(0).InnerText)
                        sprPLAccount_Sheet1.Cells(139, RowIndex).Value = Val(CldNd.ChildNodes(1).InnerText)
                        sprPLAccount_Sheet1.Cells(140, RowIndex).Value = Val(CldNd.ChildNodes(2).InnerText)
                        sprPLAccount_Sheet1.Cells(141, RowIndex).Value = Val(CldNd.ChildNodes(3).InnerText)
                End Select
            Next
        End If
    End Sub

    ' From frmITR2 (frmITR2.vb).
    Dim filePath As String

End Class
