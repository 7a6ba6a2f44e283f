' Saves the profit and loss figures typed into the sprPLComp_Sheet1 grid as one row of the
' FinIASPL table, for the current assessee and financial year. The save handler deletes any stored
' row for that pair and queries the table again to get its columns. It then fills a new row by
' reading one fixed grid column, row by row, and passes the table and query to UpdateDataSet. It
' relies on state declared outside this handler: intAssesseeNo and strFY pick the record, and
' strsql is reused for each statement. RunSql, GetTable and UpdateDataSet carry out the database
' work.
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

#Region "Click_Events"
    ''' <summary>
    ''' Saving replaces the record rather than editing it: the delete runs first, then a fresh row
    ''' with every listed field is built and added, so each save writes all values again from the
    ''' grid.
    ''' </summary>
    Private Sub btnSavePL_Click(sender As Object, e As EventArgs)
        Dim intColPL As Short
        Dim dtPL As New DataTable
        Dim dr As DataRow

        ' Index 6 is the grid column the values are read from. Every field below uses this same
        ' variable, so if the value column moves in the layout, only this line needs to change.
        intColPL = 6

        ' Any single quote in FY is doubled so it stays inside the SQL string literal. AssesseeNo
        ' is inserted as is and compared as a quoted string.
        strsql = "Delete from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        ' The old row is removed before the insert below. Without this, each re-save would add
        ' another row for the same assessee and year, because the new row is always added, never
        ' matched to an existing one.
        RunSql(strsql)

        ' This select runs after the delete, so for this assessee and year it should return no
        ' rows. It serves to give dtPL the table's columns so that NewRow accepts every field name
        ' used below. The same text is passed to UpdateDataSet at the end.
        strsql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString.Replace("'", "''") & "'"
        dtPL = New DataTable
        dtPL = GetTable(strsql)
        ' NewRow gives a row shaped like the queried table. It stays detached and is not saved
        ' until it is added to dtPL.Rows.
        dr = dtPL.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("FY") = strFY.ToString
        ' Val reads only the leading number of the cell's text, so an empty cell gives 0 and text
        ' such as "1,500" gives 1, since the comma stops parsing. Each trailing number is the
        ' zero-based grid row index plus one, so index 2 is tagged 3.
        dr("GrossReceiptSales") = Val(sprPLComp_Sheet1.Cells(2, intColPL).Value) '3'
        dr("GrossReceiptService") = Val(sprPLComp_Sheet1.Cells(3, intColPL).Value)  '4'
        dr("GrossReceiptRevenue") = Val(sprPLComp_Sheet1.Cells(4, intColPL).Value)  '5'
        dr("GrossReceiptInterest") = Val(sprPLComp_Sheet1.Cells(5, intColPL).Value)  '6'
        dr("GrossReceiptFinancial") = Val(sprPLComp_Sheet1.Cells(6, intColPL).Value)  '7'
        ' Grid rows 7 and 8 are skipped here, as the index jumps from 6 to 9. Gaps like this recur
        ' down the list, and any grid row not named in this method is not stored.
        dr("UnionExciseDuties") = Val(sprPLComp_Sheet1.Cells(9, intColPL).Value)  '10'
        dr("ServiceTax") = Val(sprPLComp_Sheet1.Cells(10, intColPL).Value)  '11'
        dr("VAT") = Val(sprPLComp_Sheet1.Cells(11, intColPL).Value)  '12'
        dr("CGST") = Val(sprPLComp_Sheet1.Cells(12, intColPL).Value)  '13'
        dr("SGST") = Val(sprPLComp_Sheet1.Cells(13, intColPL).Value)  '14'
        dr("IGST") = Val(sprPLComp_Sheet1.Cells(14, intColPL).Value)  '15'
        dr("UGST") = Val(sprPLComp_Sheet1.Cells(15, intColPL).Value) '16'
        dr("AnyOtherDuty") = Val(sprPLComp_Sheet1.Cells(16, intColPL).Value) '17'
        ' Income items start at index 20, after a gap of three rows (17 to 19) that are not read.
        dr("Interest") = Val(sprPLComp_Sheet1.Cells(20, intColPL).Value)   '21
        dr("Dividend") = Val(sprPLComp_Sheet1.Cells(21, intColPL).Value)    '22
        dr("ProfitOnSaleOfFixedAsset") = Val(sprPLComp_Sheet1.Cells(22, intColPL).Value) '23
        dr("ProfitOnSaleOnInvest") = Val(sprPLComp_Sheet1.Cells(23, intColPL).Value)      '24
        dr("ProfitOnSaleOfOtherInvestment") = Val(sprPLComp_Sheet1.Cells(24, intColPL).Value) '25
        dr("Rent") = Val(sprPLComp_Sheet1.Cells(25, intColPL).Value) '26
        dr("CommissionOthIncome") = Val(sprPLComp_Sheet1.Cells(26, intColPL).Value)  '27
        dr("ProfitOnCurrencyFluctuation") = Val(sprPLComp_Sheet1.Cells(27, intColPL).Value)  '28
        dr("AgricultureIncome") = Val(sprPLComp_Sheet1.Cells(28, intColPL).Value) '29
        dr("AnyOtherIncome") = Val(sprPLComp_Sheet1.Cells(29, intColPL).Value)   '30
        ' Closing stock uses indexes 32 to 34 and opening stock 38 to 40. Indexes 35 to 37 and 41
        ' are not saved.
        dr("ClosingStock") = Val(sprPLComp_Sheet1.Cells(32, intColPL).Value)   '33
        dr("ClosingStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(33, intColPL).Value)  '34
        dr("ClosingStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(34, intColPL).Value)   '35
        dr("OpeningStock") = Val(sprPLComp_Sheet1.Cells(38, intColPL).Value)   '39
        dr("OpeningStockWorkInProgress") = Val(sprPLComp_Sheet1.Cells(39, intColPL).Value) '40
        dr("OpeningStockFinishedGood") = Val(sprPLComp_Sheet1.Cells(40, intColPL).Value)  '41
        dr("Purchases") = Val(sprPLComp_Sheet1.Cells(42, intColPL).Value)  '43
        dr("CustomDuty") = Val(sprPLComp_Sheet1.Cells(44, intColPL).Value)  '45
        dr("CounterVailingDuty") = Val(sprPLComp_Sheet1.Cells(45, intColPL).Value)  '46
        dr("SpecialAdditionalDuty") = Val(sprPLComp_Sheet1.Cells(46, intColPL).Value) '47
        dr("UnionExciseDutyOnPurchase") = Val(sprPLComp_Sheet1.Cells(47, intColPL).Value) '48
        dr("ServiceTaxOnPurchase") = Val(sprPLComp_Sheet1.Cells(48, intColPL).Value) '49
        dr("VATOnPurchase") = Val(sprPLComp_Sheet1.Cells(49, intColPL).Value)  '50
        dr("CGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(50, intColPL).Value)  '51
        dr("SGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(51, intColPL).Value)  '52
        dr("IGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(52, intColPL).Value)  '53
        dr("UGSTOnPurchase") = Val(sprPLComp_Sheet1.Cells(53, intColPL).Value)  '54
        dr("AnyOtherTaxPaid") = Val(sprPLComp_Sheet1.Cells(54, intColPL).Value) '55
        dr("Freight") = Val(sprPLComp_Sheet1.Cells(56, intColPL).Value) '57
        dr("Consumption") = Val(sprPLComp_Sheet1.Cells(57, intColPL).Value) '58
        dr("PowerAndFuel") = Val(sprPLComp_Sheet1.Cells(58, intColPL).Value) '59
        dr("Rents") = Val(sprPLComp_Sheet1.Cells(59, intColPL).Value) '60
        dr("RepairsToBuilding") = Val(sprPLComp_Sheet1.Cells(60, intColPL).Value) '61
        dr("RepairsToMachinery") = Val(sprPLComp_Sheet1.Cells(61, intColPL).Value) '62
        dr("SalaryAndWages") = Val(sprPLComp_Sheet1.Cells(63, intColPL).Value) '64
        dr("Bonus") = Val(sprPLComp_Sheet1.Cells(64, intColPL).Value) '65
        dr("Reimbursement") = Val(sprPLComp_Sheet1.Cells(65, intColPL).Value)  '66
        dr("LeaveEncashment") = Val(sprPLComp_Sheet1.Cells(66, intColPL).Value) '67
        dr("LeaveTravelBenefit") = Val(sprPLComp_Sheet1.Cells(67, intColPL).Value) '68
        dr("ContributionToSuperAnnuation") = Val(sprPLComp_Sheet1.Cells(68, intColPL).Value) '69
        dr("ContributionToRecgPF") = Val(sprPLComp_Sheet1.Cells(69, intColPL).Value)  '70
        dr("ContributionToGradutyFund") = Val(sprPLComp_Sheet1.Cells(70, intColPL).Value) '71
        dr("ContributionToOtherFund") = Val(sprPLComp_Sheet1.Cells(71, intColPL).Value) '72
        dr("AnyOtherBenefit") = Val(sprPLComp_Sheet1.Cells(72, intColPL).Value) '73
        ' FBTPaid jumps from 72 to 75, and the insurance fields that follow skip index 76.
        dr("FBTPaid") = Val(sprPLComp_Sheet1.Cells(75, intColPL).Value) '76
        dr("MedicalInsurance") = Val(sprPLComp_Sheet1.Cells(77, intColPL).Value)  '78
        dr("LIP") = Val(sprPLComp_Sheet1.Cells(78, intColPL).Value) '79
        dr("KeyMansInsurance") = Val(sprPLComp_Sheet1.Cells(79, intColPL).Value) '80
        dr("OtherInsurance") = Val(sprPLComp_Sheet1.Cells(80, intColPL).Value) '81
        dr("WorkExpences") = Val(sprPLComp_Sheet1.Cells(82, intColPL).Value)  '83
        dr("Entertainment") = Val(sprPLComp_Sheet1.Cells(83, intColPL).Value) '84
        dr("Hospitality") = Val(sprPLComp_Sheet1.Cells(84, intColPL).Value) '85
        dr("Conference") = Val(sprPLComp_Sheet1.Cells(85, intColPL).Value) '86
        dr("SalesAndPromotion") = Val(sprPLComp_Sheet1.Cells(86, intColPL).Value) '87
        dr("Advertisement") = Val(sprPLComp_Sheet1.Cells(87, intColPL).Value) '88
        dr("Commission") = Val(sprPLComp_Sheet1.Cells(89, intColPL).Value)  '90
        dr("CommissionOthers") = Val(sprPLComp_Sheet1.Cells(90, intColPL).Value)  '91
        ' Royalty and professional fees are read in pairs, with gaps of two rows (91 to 92 and 95
        ' to 96) before each pair.
        dr("RoyaltyNonResident") = Val(sprPLComp_Sheet1.Cells(93, intColPL).Value)  '94
        dr("RoyaltyOthers") = Val(sprPLComp_Sheet1.Cells(94, intColPL).Value)   '95
        dr("ProfessionalNonResident") = Val(sprPLComp_Sheet1.Cells(97, intColPL).Value)  '98
        dr("ProfessionalOthers") = Val(sprPLComp_Sheet1.Cells(98, intColPL).Value)  '99
        dr("HotelBoarding") = Val(sprPLComp_Sheet1.Cells(100, intColPL).Value) '101
        dr("TravelingExpences") = Val(sprPLComp_Sheet1.Cells(101, intColPL).Value) '102
        dr("TravelingExpencesInclude") = Val(sprPLComp_Sheet1.Cells(102, intColPL).Value) '103
        dr("ConveyanceExpences") = Val(sprPLComp_Sheet1.Cells(103, intColPL).Value) '104
        dr("TelephoneExpences") = Val(sprPLComp_Sheet1.Cells(104, intColPL).Value) '105
        dr("GuestHouseExpences") = Val(sprPLComp_Sheet1.Cells(105, intColPL).Value) '106
        dr("ClubExpences") = Val(sprPLComp_Sheet1.Cells(106, intColPL).Value) '107
        dr("FestivalCelebrationExpences") = Val(sprPLComp_Sheet1.Cells(107, intColPL).Value) '108
        dr("ScholarShip") = Val(sprPLComp_Sheet1.Cells(108, intColPL).Value) '109
        dr("Gift") = Val(sprPLComp_Sheet1.Cells(109, intColPL).Value) '110
        dr("Donation") = Val(sprPLComp_Sheet1.Cells(110, intColPL).Value) '111
        ' The taxes-paid block runs without gaps from index 112 to 120, so it fills nine
        ' consecutive fields.
        dr("UnionExciseDutyTaxPaid") = Val(sprPLComp_Sheet1.Cells(112, intColPL).Value) '113
        dr("ServiceTaxPaid") = Val(sprPLComp_Sheet1.Cells(113, intColPL).Value) '114
        dr("VATPaid") = Val(sprPLComp_Sheet1.Cells(114, intColPL).Value) '115
        dr("CessPaid") = Val(sprPLComp_Sheet1.Cells(115, intColPL).Value) '116
        dr("CGSTPaid") = Val(sprPLComp_Sheet1.Cells(116, intColPL).Value) '117
        dr("SGSTPaid") = Val(sprPLComp_Sheet1.Cells(117, intColPL).Value) '118
        dr("IGSTPaid") = Val(sprPLComp_Sheet1.Cells(118, intColPL).Value) '119
        dr("UGSTPaid") = Val(sprPLComp_Sheet1.Cells(119, intColPL).Value) '120
        dr("AnyOtherRatePaid") = Val(sprPLComp_Sheet1.Cells(120, intColPL).Value) '121
        dr("AuditFee") = Val(sprPLComp_Sheet1.Cells(122, intColPL).Value) '123
        dr("OtherExpences") = Val(sprPLComp_Sheet1.Cells(123, intColPL).Value) '124
        dr("BadDebts") = Val(sprPLComp_Sheet1.Cells(124, intColPL).Value) '125
        dr("BadDebtsMoreThanLakh") = Val(sprPLComp_Sheet1.Cells(125, intColPL).Value) '126
        dr("BadDebtsLessThanLakh") = Val(sprPLComp_Sheet1.Cells(126, intColPL).Value)  '127
        dr("ProvisionForBadDebts") = Val(sprPLComp_Sheet1.Cells(128, intColPL).Value) '129
        dr("OtherProvision") = Val(sprPLComp_Sheet1.Cells(129, intColPL).Value) '130
        ' From here the trailing tags run two above the index (132 is tagged 134) rather than one,
        ' so the tags can no longer be used to work out the index. The Cells arguments are what
        ' decide which grid row is read.
        dr("InterestAmount") = Val(sprPLComp_Sheet1.Cells(132, intColPL).Value) '134
        dr("InterestOthers") = Val(sprPLComp_Sheet1.Cells(133, intColPL).Value) '135
        dr("DepreciationAmount") = Val(sprPLComp_Sheet1.Cells(135, intColPL).Value) '137
        dr("ProvisionForCurrentTax") = Val(sprPLComp_Sheet1.Cells(137, intColPL).Value) '139
        dr("ProfitForDeferredTax") = Val(sprPLComp_Sheet1.Cells(138, intColPL).Value) '140
        dr("ProfitAfterTax") = Val(sprPLComp_Sheet1.Cells(139, intColPL).Value) '141
        dr("BalanceBFFromPreviousYear") = Val(sprPLComp_Sheet1.Cells(140, intColPL).Value) '142
        ' Index 143 follows 140, so rows 141 and 142 are not read before the appropriation fields.
        dr("TransferToReserveSurplus") = Val(sprPLComp_Sheet1.Cells(143, intColPL).Value) '145
        dr("Proposeddividend") = Val(sprPLComp_Sheet1.Cells(144, intColPL).Value) '146
        dr("taxondividend") = Val(sprPLComp_Sheet1.Cells(145, intColPL).Value) '147
        dr("taxondividendearlyyrs") = Val(sprPLComp_Sheet1.Cells(146, intColPL).Value) '148
        dr("AnyOtherApp") = Val(sprPLComp_Sheet1.Cells(147, intColPL).Value) '149
        ' The comprehensive income fields come in two runs, 152 to 158 and 161 to 166. Indexes 159
        ' and 160 are not saved.
        dr("ComprehensiveSurplus") = Val(sprPLComp_Sheet1.Cells(152, intColPL).Value) '153
        dr("ComprehensiveRemeasurement") = Val(sprPLComp_Sheet1.Cells(153, intColPL).Value) '154
        dr("ComprehensiveEquity") = Val(sprPLComp_Sheet1.Cells(154, intColPL).Value) '155
        dr("ComprehensiveFairValue") = Val(sprPLComp_Sheet1.Cells(155, intColPL).Value) '156
        dr("ComprehensiveShare") = Val(sprPLComp_Sheet1.Cells(156, intColPL).Value) '157
        dr("ComprehensiveOtherExpenses") = Val(sprPLComp_Sheet1.Cells(157, intColPL).Value) '158
        dr("ComprehensiveIncomeTax") = Val(sprPLComp_Sheet1.Cells(158, intColPL).Value)  '159
        dr("ComprehensiveExchange") = Val(sprPLComp_Sheet1.Cells(161, intColPL).Value) '162
        dr("ComprehensiveDebit") = Val(sprPLComp_Sheet1.Cells(162, intColPL).Value) '163
        dr("ComprehensiveEffective") = Val(sprPLComp_Sheet1.Cells(163, intColPL).Value) '164
        dr("ComprehensiveOCIShare") = Val(sprPLComp_Sheet1.Cells(164, intColPL).Value) '165
        dr("ComprehensiveOtherExpenses2") = Val(sprPLComp_Sheet1.Cells(165, intColPL).Value) '166
        dr("ComprehensiveIncomeTax2") = Val(sprPLComp_Sheet1.Cells(166, intColPL).Value) '167
        ' The four regular book figures are read from indexes 170 to 173, the last grid rows this
        ' method reads.
        dr("RegularBookGrossReceipt") = Val(sprPLComp_Sheet1.Cells(170, intColPL).Value) '171
        dr("RegularBookGrossProfit") = Val(sprPLComp_Sheet1.Cells(171, intColPL).Value)  '172
        dr("RegularBookExpenses") = Val(sprPLComp_Sheet1.Cells(172, intColPL).Value) '173
        dr("RegularBookNetProfit") = Val(sprPLComp_Sheet1.Cells(173, intColPL).Value) '174

        ' Adding the row marks it as Added, so it counts as a new record when the table is written
        ' back. Because of the earlier delete, no stored row for this assessee and year remains
        ' for it to clash with.
        dtPL.Rows.Add(dr)
        ' The query and the table holding the one new row go to UpdateDataSet together, so the row
        ' is written to FinIASPL using the same select that produced its columns.
        UpdateDataSet(strsql, dtPL)
        ' The table is disposed only after UpdateDataSet returns, because the row must stay in
        ' dtPL until the write has finished.
        dtPL.Dispose()
    End Sub

#End Region

End Class
