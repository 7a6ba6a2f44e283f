' Saves the profit and loss grid for one assessee and financial year into the FinPLIndOrHUF table,
' replacing any earlier saved row. SavePLIndOrHUF first deletes the existing row(s), then runs a
' select on the same key to get a table with the right columns. It fills one new row from fixed
' grid rows in a single column and writes it back through UpdateDataSet, reusing that select text.
' The form-level fields col, StrSql and dr carry values between these steps, along with the
' assessee number and FY already set on the form.
Imports System.Data.SqlClient
Imports System.Data.OleDb
Imports System.Math
Imports BriteRex.API21
Partial Public Class frmBalanceSheet_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Replaces the saved profit and loss figures for the current assessee, FY and selected
    ''' business with the values now in sprPLAccountInd_Sheet1, then confirms with a message.
    ''' </summary>
    Private Sub SavePLIndOrHUF()
        ' Every cell read below uses this column index, so the amounts always come from column 6
        ' of the sheet, whatever col held before.
        col = 6
        ' With only one entry in the business combo, all rows for this assessee and FY are deleted
        ' whatever their BusinessName. With several entries, only the selected business's row
        ' goes. For example, with businesses A and B, saving A leaves B's row in place.
        If cboBusinessPL.Items.Count = 1 Then
            StrSql = "Delete from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "'"
        Else
            ' Single quotes in the business name are doubled so the SQL string literal stays
            ' intact, e.g. O'Neil becomes O''Neil.
            StrSql = "Delete from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
        End If
        ' The delete runs before the select and insert, so the key holds only the row inserted
        ' below after the save, not a duplicate.
        RunSql(StrSql)

        ' This select is used for its column layout, so NewRow has every FinPLIndOrHUF column.
        ' StrSql must still hold this exact text when UpdateDataSet runs below, since the same
        ' statement is handed to it.
        StrSql = "Select * from FinPLIndOrHUF where AssesseeNo='" & intAssesseeNo.ToString & "' and FY='" & strFY.ToString & "' and BusinessName='" & cboBusinessPL.Text.Replace("'", "''") & "'"
        Dim dtAssPL As DataTable = GetTable(StrSql)
        ' dr is a form-level field, so this row object stays reachable after the method ends.
        dr = dtAssPL.NewRow
        dr("AssesseeNo") = intAssesseeNo.ToString
        dr("FY") = strFY.ToString
        ' Stored as typed, without quote doubling, because this is a DataRow value and not part of
        ' SQL text.
        dr("BusinessName") = cboBusinessPL.Text
        ' Val turns each cell into a number by reading its leading numeric part, so a blank cell
        ' gives 0 and text such as "12abc" gives 12. Grid rows not listed in this mapping, such as
        ' 5, 7 and 16 to 18, are not saved by this method.
        dr("Salesofgoods") = Val(sprPLAccountInd_Sheet1.Cells(2, col).Value)
        dr("Salesofservices") = Val(sprPLAccountInd_Sheet1.Cells(3, col).Value)
        dr("Otheroperating") = Val(sprPLAccountInd_Sheet1.Cells(4, col).Value)
        dr("GrossProfession") = Val(sprPLAccountInd_Sheet1.Cells(6, col).Value)
        dr("UnionExciseDuties") = Val(sprPLAccountInd_Sheet1.Cells(8, col).Value)
        dr("ServiceTax") = Val(sprPLAccountInd_Sheet1.Cells(9, col).Value)
        dr("VAT") = Val(sprPLAccountInd_Sheet1.Cells(10, col).Value)
        dr("CGST") = Val(sprPLAccountInd_Sheet1.Cells(11, col).Value)
        dr("SGST") = Val(sprPLAccountInd_Sheet1.Cells(12, col).Value)
        dr("IGST") = Val(sprPLAccountInd_Sheet1.Cells(13, col).Value)
        dr("UGST") = Val(sprPLAccountInd_Sheet1.Cells(14, col).Value)
        dr("AnyOtherDuty") = Val(sprPLAccountInd_Sheet1.Cells(15, col).Value)
        ' The mapping skips rows 16 to 18 and then continues at row 19.
        dr("Rent") = Val(sprPLAccountInd_Sheet1.Cells(19, col).Value)
        dr("CommissionOthIncome") = Val(sprPLAccountInd_Sheet1.Cells(20, col).Value)
        dr("Dividend") = Val(sprPLAccountInd_Sheet1.Cells(21, col).Value)
        dr("Interest") = Val(sprPLAccountInd_Sheet1.Cells(22, col).Value)
        dr("ProfitOnSaleOfFixedAsset") = Val(sprPLAccountInd_Sheet1.Cells(23, col).Value)
        dr("ProfitOnSaleOnInvest") = Val(sprPLAccountInd_Sheet1.Cells(24, col).Value)
        dr("ProfitOnSaleOfOtherInvestment") = Val(sprPLAccountInd_Sheet1.Cells(25, col).Value)
        dr("ProfitOnCurrencyFluctuation") = Val(sprPLAccountInd_Sheet1.Cells(26, col).Value)
        dr("AgricultureIncome") = Val(sprPLAccountInd_Sheet1.Cells(27, col).Value)
        dr("AnyOtherIncome") = Val(sprPLAccountInd_Sheet1.Cells(28, col).Value)
        ' Rows 29, 30 and 34 to 36 are not read.
        dr("ClosingStockRawMaterial") = Val(sprPLAccountInd_Sheet1.Cells(31, col).Value)
        dr("ClosingStockWork") = Val(sprPLAccountInd_Sheet1.Cells(32, col).Value)
        dr("ClosingStockFinished") = Val(sprPLAccountInd_Sheet1.Cells(33, col).Value)
        dr("OpeningStockRawMaterial") = Val(sprPLAccountInd_Sheet1.Cells(37, col).Value)
        dr("OpeningStockWork") = Val(sprPLAccountInd_Sheet1.Cells(38, col).Value)
        dr("OpeningStockFinished") = Val(sprPLAccountInd_Sheet1.Cells(39, col).Value)
        dr("Purchases") = Val(sprPLAccountInd_Sheet1.Cells(41, col).Value)
        dr("CustomDuty") = Val(sprPLAccountInd_Sheet1.Cells(43, col).Value)
        dr("CounterVailingDuty") = Val(sprPLAccountInd_Sheet1.Cells(44, col).Value)
        dr("SpecialAdditionalDuty") = Val(sprPLAccountInd_Sheet1.Cells(45, col).Value)
        dr("UnionExciseDutyOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(46, col).Value)
        dr("ServiceTaxOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(47, col).Value)
        dr("VATOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(48, col).Value)
        dr("CGSTOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(49, col).Value)
        dr("SGSTOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(50, col).Value)
        dr("IGSTOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(51, col).Value)
        dr("UGSTOnPurchase") = Val(sprPLAccountInd_Sheet1.Cells(52, col).Value)
        dr("AnyOtherTaxPaid") = Val(sprPLAccountInd_Sheet1.Cells(53, col).Value)
        dr("Freight") = Val(sprPLAccountInd_Sheet1.Cells(55, col).Value)
        dr("Consumption") = Val(sprPLAccountInd_Sheet1.Cells(56, col).Value)
        dr("PowerAndFuel") = Val(sprPLAccountInd_Sheet1.Cells(57, col).Value)
        dr("Rents") = Val(sprPLAccountInd_Sheet1.Cells(58, col).Value)
        dr("RepairsToBuilding") = Val(sprPLAccountInd_Sheet1.Cells(59, col).Value)
        dr("RepairsToMachinery") = Val(sprPLAccountInd_Sheet1.Cells(60, col).Value)
        dr("SalaryAndWages") = Val(sprPLAccountInd_Sheet1.Cells(62, col).Value)
        dr("Bonus") = Val(sprPLAccountInd_Sheet1.Cells(63, col).Value)
        dr("Reimbursement") = Val(sprPLAccountInd_Sheet1.Cells(64, col).Value)
        dr("LeaveEncashment") = Val(sprPLAccountInd_Sheet1.Cells(65, col).Value)
        dr("LeaveTravelBenefit") = Val(sprPLAccountInd_Sheet1.Cells(66, col).Value)
        dr("ContributionToSuperAnnuation") = Val(sprPLAccountInd_Sheet1.Cells(67, col).Value)
        dr("ContributionToRecgPF") = Val(sprPLAccountInd_Sheet1.Cells(68, col).Value)
        dr("ContributionToGradutyFund") = Val(sprPLAccountInd_Sheet1.Cells(69, col).Value)
        dr("ContributionToOtherFund") = Val(sprPLAccountInd_Sheet1.Cells(70, col).Value)
        dr("AnyOtherBenefit") = Val(sprPLAccountInd_Sheet1.Cells(71, col).Value)
        ' This value is read from the cell's Text and not passed through Val, so the displayed
        ' text is stored as is.
        dr("CompenstionYesNo") = sprPLAccountInd_Sheet1.Cells(73, col).Text
        ' Saved as a number regardless of the text stored in CompenstionYesNo above.
        dr("AmountIfYes") = Val(sprPLAccountInd_Sheet1.Cells(74, col).Value)
        dr("MedicalInsurance") = Val(sprPLAccountInd_Sheet1.Cells(76, col).Value)
        dr("LIP") = Val(sprPLAccountInd_Sheet1.Cells(77, col).Value)
        dr("KeyMansInsurance") = Val(sprPLAccountInd_Sheet1.Cells(78, col).Value)
        dr("OtherInsurance") = Val(sprPLAccountInd_Sheet1.Cells(79, col).Value)
        ' Row 80 is skipped, and row 87 is skipped after row 86 below.
        dr("WorkExpences") = Val(sprPLAccountInd_Sheet1.Cells(81, col).Value)
        dr("Entertainment") = Val(sprPLAccountInd_Sheet1.Cells(82, col).Value)
        dr("Hospitality") = Val(sprPLAccountInd_Sheet1.Cells(83, col).Value)
        dr("Conference") = Val(sprPLAccountInd_Sheet1.Cells(84, col).Value)
        dr("SalesAndPromotion") = Val(sprPLAccountInd_Sheet1.Cells(85, col).Value)
        dr("Advertisement") = Val(sprPLAccountInd_Sheet1.Cells(86, col).Value)
        ' Rows 90 and 91 are skipped here, and rows 94 and 95 are skipped after row 93.
        dr("CommissionPaid") = Val(sprPLAccountInd_Sheet1.Cells(88, col).Value)
        dr("CommissionOthers") = Val(sprPLAccountInd_Sheet1.Cells(89, col).Value)
        dr("RoyaltyPaid") = Val(sprPLAccountInd_Sheet1.Cells(92, col).Value)
        dr("RoyaltyWork") = Val(sprPLAccountInd_Sheet1.Cells(93, col).Value)
        dr("ProfesionalPaid") = Val(sprPLAccountInd_Sheet1.Cells(96, col).Value)
        dr("ProfesionalWork") = Val(sprPLAccountInd_Sheet1.Cells(97, col).Value)
        dr("HotelBoarding") = Val(sprPLAccountInd_Sheet1.Cells(99, col).Value)
        dr("TravelingExpences") = Val(sprPLAccountInd_Sheet1.Cells(100, col).Value)
        dr("Foreignexpenses") = Val(sprPLAccountInd_Sheet1.Cells(101, col).Value)
        dr("ConveyanceExpences") = Val(sprPLAccountInd_Sheet1.Cells(102, col).Value)
        dr("TelephoneExpences") = Val(sprPLAccountInd_Sheet1.Cells(103, col).Value)
        dr("GuestHouseExpences") = Val(sprPLAccountInd_Sheet1.Cells(104, col).Value)
        dr("ClubExpences") = Val(sprPLAccountInd_Sheet1.Cells(105, col).Value)
        dr("FestivalCelebrationExpences") = Val(sprPLAccountInd_Sheet1.Cells(106, col).Value)
        dr("ScholarShip") = Val(sprPLAccountInd_Sheet1.Cells(107, col).Value)
        dr("Gift") = Val(sprPLAccountInd_Sheet1.Cells(108, col).Value)
        dr("Donation") = Val(sprPLAccountInd_Sheet1.Cells(109, col).Value)
        dr("UnionExciseDutyTaxPaid") = Val(sprPLAccountInd_Sheet1.Cells(111, col).Value)
        dr("ServiceTaxPaid") = Val(sprPLAccountInd_Sheet1.Cells(112, col).Value)
        dr("VATPaid") = Val(sprPLAccountInd_Sheet1.Cells(113, col).Value)
        dr("CessPaid") = Val(sprPLAccountInd_Sheet1.Cells(114, col).Value)
        dr("CGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(115, col).Value)
        dr("SGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(116, col).Value)
        dr("IGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(117, col).Value)
        dr("UGSTPaid") = Val(sprPLAccountInd_Sheet1.Cells(118, col).Value)
        dr("AnyOtherRatePaid") = Val(sprPLAccountInd_Sheet1.Cells(119, col).Value)
        dr("AuditFee") = Val(sprPLAccountInd_Sheet1.Cells(121, col).Value)
        dr("OtherExpences") = Val(sprPLAccountInd_Sheet1.Cells(122, col).Value)
        dr("BadDebts") = Val(sprPLAccountInd_Sheet1.Cells(123, col).Value)
        dr("BaddebtsOthersmorethanRsonelakh") = Val(sprPLAccountInd_Sheet1.Cells(124, col).Value)
        dr("BaddebtsOtherslessthanRsonelakh") = Val(sprPLAccountInd_Sheet1.Cells(125, col).Value)
        ' Row 126 is skipped, as are rows 129 and 130 before InterestAmount.
        dr("ProvisionForBadDebts") = Val(sprPLAccountInd_Sheet1.Cells(127, col).Value)
        dr("OtherProvision") = Val(sprPLAccountInd_Sheet1.Cells(128, col).Value)
        dr("InterestAmount") = Val(sprPLAccountInd_Sheet1.Cells(131, col).Value)
        dr("InterestOthers") = Val(sprPLAccountInd_Sheet1.Cells(132, col).Value)
        dr("DepreciationAmount") = Val(sprPLAccountInd_Sheet1.Cells(134, col).Value)
        dr("ProvisionForCurrentTax") = Val(sprPLAccountInd_Sheet1.Cells(136, col).Value)
        dr("ProfitForDeferredTax") = Val(sprPLAccountInd_Sheet1.Cells(137, col).Value)
        dr("BalanceBFFromPreviousYear") = Val(sprPLAccountInd_Sheet1.Cells(139, col).Value)
        dr("TransferToReserveSurplus") = Val(sprPLAccountInd_Sheet1.Cells(141, col).Value)
        ' The mapping continues in rows 144 to 154, and row 150 is not read.
        dr("GrossReceipts") = Val(sprPLAccountInd_Sheet1.Cells(144, col).Value)
        dr("GrossReceiptsAcc") = Val(sprPLAccountInd_Sheet1.Cells(145, col).Value)
        dr("GrossReceiptsOth") = Val(sprPLAccountInd_Sheet1.Cells(146, col).Value)
        dr("GrossProfit") = Val(sprPLAccountInd_Sheet1.Cells(147, col).Value)
        dr("ExpencesPY") = Val(sprPLAccountInd_Sheet1.Cells(148, col).Value)
        dr("NetProfitPY") = Val(sprPLAccountInd_Sheet1.Cells(149, col).Value)
        dr("GrossReceiptsProfession") = Val(sprPLAccountInd_Sheet1.Cells(151, col).Value)
        dr("GrossProfitProfession") = Val(sprPLAccountInd_Sheet1.Cells(152, col).Value)
        dr("ExpencesPYProfession") = Val(sprPLAccountInd_Sheet1.Cells(153, col).Value)
        dr("NetProfitPYProfession") = Val(sprPLAccountInd_Sheet1.Cells(154, col).Value)

        ' The row is added to the table only after all of its fields are filled. Adding it marks
        ' it as a new row for the update that follows.
        dtAssPL.Rows.Add(dr)
        ' UpdateDataSet gets the same select text that built dtAssPL, together with the table
        ' holding the one added row.
        UpdateDataSet(StrSql, dtAssPL)
        ' The table is disposed right after the update. The dr field still references the added
        ' row.
        dtAssPL.Dispose()
        ' A blank business name gives the shorter message. The FY shown comes from cboFY.Text, not
        ' from strFY, which was used in the SQL.
        If cboBusinessPL.Text = "" Then
            ShowMessage("Profit & Loss Account for FY " & cboFY.Text & " Saved Successfully")
        Else
            ShowMessage("Profit & Loss Account of " & cboBusinessPL.Text & " for FY " & cboFY.Text & " Saved Successfully")
        End If
    End Sub


End Class
