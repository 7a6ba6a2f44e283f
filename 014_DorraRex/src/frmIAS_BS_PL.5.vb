' Fills the form's spreadsheet grids from two database tables for the current assessee and
' financial year. LoadPL_19 reads a single FinIASPL record and writes its columns into fixed rows
' of column 6 on the manufacturing, trading and profit-and-loss sheets, then runs each sheet's
' change handler. LoadBS reads every FinIASBS row and places each Amount on the balance-sheet row
' whose column-5 tag equals that row's Description, then runs the asset sheet's change handler.
' Both depend on the class-level StrSql, intAssesseeNo, strFY and Connect, so the assessee number
' and year must be set before either loader is called.
Partial Public Class frmIAS_BS_PL
    Inherits System.Windows.Forms.Form

    ''' <summary>
    ''' Copies one stored record into three sheets through a fixed field-to-row map. Each named
    ''' column of the first result row goes to a hard-coded row of column c, so these row numbers
    ''' must stay in step with the sheet layouts and with any code that later reads these cells
    ''' back.
    ''' </summary>
    Private Sub LoadPL_19()
        ' Every value on all three sheets goes into this one column. For example, with c = 6
        ' OpeningStock lands in row 1, column 6 of the manufacturing sheet, and changing c moves
        ' the whole load.
        Dim c As Short = 6
        ' The assessee number and the financial year together select the record. The query text is
        ' stored in the shared StrSql field, replacing whatever it held before.
        StrSql = "Select * from FinIASPL where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & strFY.ToString() & "'"
        Dim dt As DataTable = Connect.GetTable(StrSql)
        ' When no record matches, nothing is written and the existing cell contents stay. Only row
        ' 0 is read, so any further rows for the same assessee and year are ignored.
        If dt.Rows.Count > 0 Then

            ' A NULL column arrives as DBNull, whose ToString returns empty text, so such a cell
            ' is blanked rather than set to zero. This first cell is set through Value, while
            ' every later cell in this method is set through Text.
            sprManu_Ac_Ind_Sheet1.Cells(1, c).Value = dt.Rows(0)("OpeningStock").ToString().ToString()
            sprManu_Ac_Ind_Sheet1.Cells(2, c).Text = dt.Rows(0)("OpeningStockWorkInProgress").ToString().ToString()

            ' On the manufacturing sheet, rows 3, 6, 10, 11 and 18 to 20 are never written by this
            ' loader, so whatever they hold survives the load.
            sprManu_Ac_Ind_Sheet1.Cells(4, c).Text = dt.Rows(0)("manu_Purchase").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(5, c).Text = dt.Rows(0)("manu_DirectWages").ToString()

            sprManu_Ac_Ind_Sheet1.Cells(7, c).Text = dt.Rows(0)("manu_Carriageinward").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(8, c).Text = dt.Rows(0)("manu_Power").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(9, c).Text = dt.Rows(0)("manu_OtherDirect").ToString()

            sprManu_Ac_Ind_Sheet1.Cells(12, c).Text = dt.Rows(0)("manu_Indirectwages").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(13, c).Text = dt.Rows(0)("manu_FactoryRent").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(14, c).Text = dt.Rows(0)("manu_FactoryInsu").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(15, c).Text = dt.Rows(0)("manu_FactoryFuel").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(16, c).Text = dt.Rows(0)("manu_FactoryGen").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(17, c).Text = dt.Rows(0)("manu_Depreciation").ToString()

            ' The closing stock figures go to rows 21 and 22, below the gap left after the factory
            ' expense rows 12 to 17.
            sprManu_Ac_Ind_Sheet1.Cells(21, c).Text = dt.Rows(0)("ClosingStock").ToString()
            sprManu_Ac_Ind_Sheet1.Cells(22, c).Text = dt.Rows(0)("ClosingStockWorkInProgress").ToString()

            ' The trading sheet starts at row 2. Rows 1, 5, 7, 16, 17, 19, 22, 26, 27 and 39 to 41
            ' are not written here.
            spr_Trading_Ind_Sheet1.Cells(2, c).Text = dt.Rows(0)("GrossReceiptSales").ToString()
            spr_Trading_Ind_Sheet1.Cells(3, c).Text = dt.Rows(0)("GrossReceiptService").ToString()
            spr_Trading_Ind_Sheet1.Cells(4, c).Text = dt.Rows(0)("GrossReceiptRevenue").ToString()
            spr_Trading_Ind_Sheet1.Cells(6, c).Text = dt.Rows(0)("GrossReceiptFinancial").ToString()

            spr_Trading_Ind_Sheet1.Cells(8, c).Text = dt.Rows(0)("UnionExciseDuties").ToString()
            spr_Trading_Ind_Sheet1.Cells(9, c).Text = dt.Rows(0)("ServiceTax").ToString()
            spr_Trading_Ind_Sheet1.Cells(10, c).Text = dt.Rows(0)("VAT").ToString()
            spr_Trading_Ind_Sheet1.Cells(11, c).Text = dt.Rows(0)("CGST").ToString()

            spr_Trading_Ind_Sheet1.Cells(12, c).Text = dt.Rows(0)("SGST").ToString()
            spr_Trading_Ind_Sheet1.Cells(13, c).Text = dt.Rows(0)("IGST").ToString()
            spr_Trading_Ind_Sheet1.Cells(14, c).Text = dt.Rows(0)("UGST").ToString()
            spr_Trading_Ind_Sheet1.Cells(15, c).Text = dt.Rows(0)("AnyOtherDuty").ToString()

            ' Finished-goods closing stock is placed at row 18, above the opening stock at row 20,
            ' which is the reverse of the opening-then-closing order used on the manufacturing
            ' sheet.
            spr_Trading_Ind_Sheet1.Cells(18, c).Text = dt.Rows(0)("ClosingStockFinishedGood").ToString()
            spr_Trading_Ind_Sheet1.Cells(20, c).Text = dt.Rows(0)("OpeningStockFinishedGood").ToString()
            spr_Trading_Ind_Sheet1.Cells(21, c).Text = dt.Rows(0)("Purchases").ToString()

            spr_Trading_Ind_Sheet1.Cells(23, c).Text = dt.Rows(0)("tra_Carriageinward").ToString()
            spr_Trading_Ind_Sheet1.Cells(24, c).Text = dt.Rows(0)("tra_power").ToString()
            spr_Trading_Ind_Sheet1.Cells(25, c).Text = dt.Rows(0)("tra_otherExpe").ToString()

            ' Duties and taxes paid on purchases fill rows 28 to 38 without gaps, one database
            ' column per row.
            spr_Trading_Ind_Sheet1.Cells(28, c).Text = dt.Rows(0)("CustomDuty").ToString()
            spr_Trading_Ind_Sheet1.Cells(29, c).Text = dt.Rows(0)("CounterVailingDuty").ToString()
            spr_Trading_Ind_Sheet1.Cells(30, c).Text = dt.Rows(0)("SpecialAdditionalDuty").ToString()
            spr_Trading_Ind_Sheet1.Cells(31, c).Text = dt.Rows(0)("UnionExciseDutyOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(32, c).Text = dt.Rows(0)("ServiceTaxOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(33, c).Text = dt.Rows(0)("VATOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(34, c).Text = dt.Rows(0)("CGSTOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(35, c).Text = dt.Rows(0)("SGSTOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(36, c).Text = dt.Rows(0)("IGSTOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(37, c).Text = dt.Rows(0)("UGSTOnPurchase").ToString()
            spr_Trading_Ind_Sheet1.Cells(38, c).Text = dt.Rows(0)("AnyOtherTaxPaid").ToString()

            ' The intraday figures sit at rows 42 and 43, after the unwritten rows 39 to 41.
            spr_Trading_Ind_Sheet1.Cells(42, c).Text = dt.Rows(0)("IntraDayTurnover").ToString()
            spr_Trading_Ind_Sheet1.Cells(43, c).Text = dt.Rows(0)("IntraDayIncome").ToString()

            'Profit ANd Loss

            sprPLComp_19_Sheet1.Cells(2, c).Text = dt.Rows(0)("Rent").ToString()
            ' The income items run from row 2 (Rent) to row 12 on the profit-and-loss sheet. Rows
            ' 13 and 14 are not written before the expense block begins.
            sprPLComp_19_Sheet1.Cells(3, c).Text = dt.Rows(0)("CommissionOthIncome").ToString()
            sprPLComp_19_Sheet1.Cells(4, c).Text = dt.Rows(0)("Dividend").ToString()
            sprPLComp_19_Sheet1.Cells(5, c).Text = dt.Rows(0)("Interest").ToString()
            sprPLComp_19_Sheet1.Cells(6, c).Text = dt.Rows(0)("ProfitOnSaleOfFixedAsset").ToString()
            sprPLComp_19_Sheet1.Cells(7, c).Text = dt.Rows(0)("ProfitOnSaleOnInvest").ToString()
            sprPLComp_19_Sheet1.Cells(8, c).Text = dt.Rows(0)("ProfitOnSaleOfOtherInvestment").ToString()
            sprPLComp_19_Sheet1.Cells(9, c).Text = dt.Rows(0)("ProfitOnCurrencyFluctuation").ToString()
            sprPLComp_19_Sheet1.Cells(10, c).Text = dt.Rows(0)("Inv_FMV").ToString()
            sprPLComp_19_Sheet1.Cells(11, c).Text = dt.Rows(0)("AgricultureIncome").ToString()
            sprPLComp_19_Sheet1.Cells(12, c).Text = dt.Rows(0)("AnyOtherIncome").ToString()

            sprPLComp_19_Sheet1.Cells(15, c).Text = dt.Rows(0)("Freight").ToString()
            sprPLComp_19_Sheet1.Cells(16, c).Text = dt.Rows(0)("Consumption").ToString()
            sprPLComp_19_Sheet1.Cells(17, c).Text = dt.Rows(0)("PowerAndFuel").ToString()
            ' Rents is a different database column from the Rent loaded into row 2, so the two
            ' must not be swapped when the schema or the layout changes.
            sprPLComp_19_Sheet1.Cells(18, c).Text = dt.Rows(0)("Rents").ToString()
            sprPLComp_19_Sheet1.Cells(19, c).Text = dt.Rows(0)("RepairsToBuilding").ToString()
            sprPLComp_19_Sheet1.Cells(20, c).Text = dt.Rows(0)("RepairsToMachinery").ToString()

            sprPLComp_19_Sheet1.Cells(22, c).Text = dt.Rows(0)("SalaryAndWages").ToString()
            sprPLComp_19_Sheet1.Cells(23, c).Text = dt.Rows(0)("Bonus").ToString()
            sprPLComp_19_Sheet1.Cells(24, c).Text = dt.Rows(0)("Reimbursement").ToString()
            sprPLComp_19_Sheet1.Cells(25, c).Text = dt.Rows(0)("LeaveEncashment").ToString()
            sprPLComp_19_Sheet1.Cells(26, c).Text = dt.Rows(0)("LeaveTravelBenefit").ToString()
            sprPLComp_19_Sheet1.Cells(27, c).Text = dt.Rows(0)("ContributionToSuperAnnuation").ToString()
            sprPLComp_19_Sheet1.Cells(28, c).Text = dt.Rows(0)("ContributionToRecgPF").ToString()
            sprPLComp_19_Sheet1.Cells(29, c).Text = dt.Rows(0)("ContributionToGradutyFund").ToString()
            sprPLComp_19_Sheet1.Cells(30, c).Text = dt.Rows(0)("ContributionToOtherFund").ToString().ToString()
            sprPLComp_19_Sheet1.Cells(31, c).Text = dt.Rows(0)("AnyOtherBenefit").ToString()

            ' FBTPaid stands alone at row 34. Rows 32, 33 and 35 around it are left as they are.
            sprPLComp_19_Sheet1.Cells(34, c).Text = dt.Rows(0)("FBTPaid").ToString()


            sprPLComp_19_Sheet1.Cells(36, c).Text = dt.Rows(0)("MedicalInsurance").ToString()
            sprPLComp_19_Sheet1.Cells(37, c).Text = dt.Rows(0)("LIP").ToString()
            sprPLComp_19_Sheet1.Cells(38, c).Text = dt.Rows(0)("KeyMansInsurance").ToString()
            sprPLComp_19_Sheet1.Cells(39, c).Text = dt.Rows(0)("OtherInsurance").ToString()

            sprPLComp_19_Sheet1.Cells(41, c).Text = dt.Rows(0)("WorkExpences").ToString()
            sprPLComp_19_Sheet1.Cells(42, c).Text = dt.Rows(0)("Entertainment").ToString()
            sprPLComp_19_Sheet1.Cells(43, c).Text = dt.Rows(0)("Hospitality").ToString()
            sprPLComp_19_Sheet1.Cells(44, c).Text = dt.Rows(0)("Conference").ToString()
            sprPLComp_19_Sheet1.Cells(45, c).Text = dt.Rows(0)("SalesAndPromotion").ToString()
            sprPLComp_19_Sheet1.Cells(46, c).Text = dt.Rows(0)("Advertisement").ToString()

            sprPLComp_19_Sheet1.Cells(48, c).Text = dt.Rows(0)("Commission").ToString()
            sprPLComp_19_Sheet1.Cells(49, c).Text = dt.Rows(0)("CommissionOthers").ToString()

            ' Rows 50, 51, 54, 55 and 58 between the commission, royalty and professional pairs
            ' are skipped.
            sprPLComp_19_Sheet1.Cells(52, c).Text = dt.Rows(0)("RoyaltyNonResident").ToString()
            sprPLComp_19_Sheet1.Cells(53, c).Text = dt.Rows(0)("RoyaltyOthers").ToString()

            sprPLComp_19_Sheet1.Cells(56, c).Text = dt.Rows(0)("ProfessionalNonResident").ToString()
            sprPLComp_19_Sheet1.Cells(57, c).Text = dt.Rows(0)("ProfessionalOthers").ToString()

            sprPLComp_19_Sheet1.Cells(59, c).Text = dt.Rows(0)("HotelBoarding").ToString()
            sprPLComp_19_Sheet1.Cells(60, c).Text = dt.Rows(0)("TravelingExpences").ToString()
            sprPLComp_19_Sheet1.Cells(61, c).Text = dt.Rows(0)("TravelingExpencesInclude").ToString()
            sprPLComp_19_Sheet1.Cells(62, c).Text = dt.Rows(0)("ConveyanceExpences").ToString()
            sprPLComp_19_Sheet1.Cells(63, c).Text = dt.Rows(0)("TelephoneExpences").ToString()
            sprPLComp_19_Sheet1.Cells(64, c).Text = dt.Rows(0)("GuestHouseExpences").ToString()
            sprPLComp_19_Sheet1.Cells(65, c).Text = dt.Rows(0)("ClubExpences").ToString()
            sprPLComp_19_Sheet1.Cells(66, c).Text = dt.Rows(0)("FestivalCelebrationExpences").ToString()
            sprPLComp_19_Sheet1.Cells(67, c).Text = dt.Rows(0)("ScholarShip").ToString()
            sprPLComp_19_Sheet1.Cells(68, c).Text = dt.Rows(0)("Gift").ToString()
            sprPLComp_19_Sheet1.Cells(69, c).Text = dt.Rows(0)("Donation").ToString()

            ' Tax and duty payments occupy rows 71 to 79 in a single unbroken run.
            sprPLComp_19_Sheet1.Cells(71, c).Text = dt.Rows(0)("UnionExciseDutyTaxPaid").ToString()
            sprPLComp_19_Sheet1.Cells(72, c).Text = dt.Rows(0)("ServiceTaxPaid").ToString()
            sprPLComp_19_Sheet1.Cells(73, c).Text = dt.Rows(0)("VATPaid").ToString()
            sprPLComp_19_Sheet1.Cells(74, c).Text = dt.Rows(0)("CessPaid").ToString()
            sprPLComp_19_Sheet1.Cells(75, c).Text = dt.Rows(0)("CGSTPaid").ToString()
            sprPLComp_19_Sheet1.Cells(76, c).Text = dt.Rows(0)("SGSTPaid").ToString()
            sprPLComp_19_Sheet1.Cells(77, c).Text = dt.Rows(0)("IGSTPaid").ToString()
            sprPLComp_19_Sheet1.Cells(78, c).Text = dt.Rows(0)("UGSTPaid").ToString()
            sprPLComp_19_Sheet1.Cells(79, c).Text = dt.Rows(0)("AnyOtherRatePaid").ToString()

            sprPLComp_19_Sheet1.Cells(81, c).Text = dt.Rows(0)("AuditFee").ToString()
            sprPLComp_19_Sheet1.Cells(82, c).Text = dt.Rows(0)("OtherExpences").ToString()
            sprPLComp_19_Sheet1.Cells(83, c).Text = dt.Rows(0)("BadDebts").ToString()
            sprPLComp_19_Sheet1.Cells(84, c).Text = dt.Rows(0)("BadDebtsMoreThanLakh").ToString()
            sprPLComp_19_Sheet1.Cells(85, c).Text = dt.Rows(0)("BadDebtsLessThanLakh").ToString()

            sprPLComp_19_Sheet1.Cells(87, c).Text = dt.Rows(0)("ProvisionForBadDebts").ToString()
            sprPLComp_19_Sheet1.Cells(88, c).Text = dt.Rows(0)("OtherProvision").ToString()

            sprPLComp_19_Sheet1.Cells(91, c).Text = dt.Rows(0)("InterestAmount").ToString()
            sprPLComp_19_Sheet1.Cells(92, c).Text = dt.Rows(0)("InterestOthers").ToString()

            sprPLComp_19_Sheet1.Cells(94, c).Text = dt.Rows(0)("DepreciationAmount").ToString()
            ' The profit figures from row 94 onward are loaded as stored values and are not
            ' recalculated in this method.
            sprPLComp_19_Sheet1.Cells(95, c).Text = dt.Rows(0)("ProfitBeforeTax").ToString()
            sprPLComp_19_Sheet1.Cells(96, c).Text = dt.Rows(0)("ProvisionForCurrentTax").ToString()
            sprPLComp_19_Sheet1.Cells(97, c).Text = dt.Rows(0)("ProfitForDeferredTax").ToString()
            sprPLComp_19_Sheet1.Cells(98, c).Text = dt.Rows(0)("ProfitAfterTax").ToString()
            sprPLComp_19_Sheet1.Cells(99, c).Text = dt.Rows(0)("BalanceBFFromPreviousYear").ToString()
            ' Rows 100 and 101 are skipped between the brought-forward balance and the
            ' appropriation items.
            sprPLComp_19_Sheet1.Cells(102, c).Text = dt.Rows(0)("TransferToReserveSurplus").ToString()
            sprPLComp_19_Sheet1.Cells(103, c).Text = dt.Rows(0)("Proposeddividend").ToString()
            sprPLComp_19_Sheet1.Cells(104, c).Text = dt.Rows(0)("taxondividend").ToString()
            sprPLComp_19_Sheet1.Cells(105, c).Text = dt.Rows(0)("taxondividendearlyyrs").ToString()
            sprPLComp_19_Sheet1.Cells(106, c).Text = dt.Rows(0)("AnyOtherApp").ToString()


            ' The comprehensive-income items fill two blocks, rows 110 to 116 and rows 119 to 124.
            ' Rows 107 to 109, 117 and 118 stay untouched.
            sprPLComp_19_Sheet1.Cells(110, c).Text = dt.Rows(0)("ComprehensiveSurplus").ToString()
            sprPLComp_19_Sheet1.Cells(111, c).Text = dt.Rows(0)("ComprehensiveRemeasurement").ToString()
            sprPLComp_19_Sheet1.Cells(112, c).Text = dt.Rows(0)("ComprehensiveEquity").ToString()
            sprPLComp_19_Sheet1.Cells(113, c).Text = dt.Rows(0)("ComprehensiveFairValue").ToString()
            sprPLComp_19_Sheet1.Cells(114, c).Text = dt.Rows(0)("ComprehensiveShare").ToString()
            sprPLComp_19_Sheet1.Cells(115, c).Text = dt.Rows(0)("ComprehensiveOtherExpenses").ToString()
            sprPLComp_19_Sheet1.Cells(116, c).Text = dt.Rows(0)("ComprehensiveIncomeTax").ToString()

            sprPLComp_19_Sheet1.Cells(119, c).Text = dt.Rows(0)("ComprehensiveExchange").ToString()
            sprPLComp_19_Sheet1.Cells(120, c).Text = dt.Rows(0)("ComprehensiveDebit").ToString()
            sprPLComp_19_Sheet1.Cells(121, c).Text = dt.Rows(0)("ComprehensiveEffective").ToString()
            sprPLComp_19_Sheet1.Cells(122, c).Text = dt.Rows(0)("ComprehensiveOCIShare").ToString()
            sprPLComp_19_Sheet1.Cells(123, c).Text = dt.Rows(0)("ComprehensiveOtherExpenses2").ToString()
            sprPLComp_19_Sheet1.Cells(124, c).Text = dt.Rows(0)("ComprehensiveIncomeTax2").ToString()

            sprPLComp_19_Sheet1.Cells(127, c).Text = dt.Rows(0)("GrossReceiptInterest").ToString()

            sprPLComp_19_Sheet1.Cells(129, c).Text = dt.Rows(0)("RegularBookGrossReceipt").ToString()
            sprPLComp_19_Sheet1.Cells(130, c).Text = dt.Rows(0)("GrossReceiptsAcc").ToString()
            sprPLComp_19_Sheet1.Cells(131, c).Text = dt.Rows(0)("GrossReceiptsOth").ToString()
            sprPLComp_19_Sheet1.Cells(132, c).Text = dt.Rows(0)("RegularBookGrossProfit").ToString()
            sprPLComp_19_Sheet1.Cells(133, c).Text = dt.Rows(0)("RegularBookExpenses").ToString()
            sprPLComp_19_Sheet1.Cells(134, c).Text = dt.Rows(0)("RegularBookNetProfit").ToString()

            ' This professional block, rows 137 to 141, holds the last rows this loader writes on
            ' the profit-and-loss sheet.
            sprPLComp_19_Sheet1.Cells(137, c).Text = dt.Rows(0)("PL_profe_gr_ac").ToString()
            sprPLComp_19_Sheet1.Cells(138, c).Text = dt.Rows(0)("GrossReceiptsProfession").ToString()
            sprPLComp_19_Sheet1.Cells(139, c).Text = dt.Rows(0)("GrossProfitProfession").ToString()

            sprPLComp_19_Sheet1.Cells(140, c).Text = dt.Rows(0)("ExpencesPYProfession").ToString()
            sprPLComp_19_Sheet1.Cells(141, c).Text = dt.Rows(0)("NetProfitPYProfession").ToString()
        End If
        ' The three handlers are called directly with Nothing for both sender and event arguments.
        ' They run whether or not a record was found, so they act on whatever the cells hold at
        ' that point.
        sprManu_Ac_Ind_Change(Nothing, Nothing)
        spr_Trading_Ind_Change(Nothing, Nothing)
        sprPLComp_19_Change(Nothing, Nothing)
    End Sub

    ''' <summary>
    ''' Loads balance-sheet amounts by key rather than by position. Each stored row carries a
    ''' Description, and the amount lands on whichever liability or asset row has a matching tag in
    ''' column 5, so the sheet layout can change without touching this method as long as the tags
    ''' stay the same.
    ''' </summary>
    Private Sub LoadBS()

        Dim dt As New DataTable
        ' Uses the same assessee and year filter as LoadPL_19, but here every matching row is
        ' used, not only the first.
        StrSql = "select * from FinIASBS where AssesseeNo='" & intAssesseeNo.ToString() & "' and FY='" & strFY.ToString() & "'"

        dt = Connect.GetTable(StrSql)
        If dt.Rows.Count > 0 Then
            ' The nested loops make the work proportional to the number of stored rows times the
            ' number of sheet rows searched.
            For i As Integer = 0 To dt.Rows.Count - 1
                ' Searches only rows 0 through NonEmptyRowCount − 1 of the liability sheet, so a
                ' tagged row outside that range is never considered.
                For s_row As Integer = 0 To sprBSLiability_Sheet1.NonEmptyRowCount - 1
                    ' The Description is trimmed before comparison, so trailing spaces in the
                    ' database still match. The tag itself is compared as it stands.
                    If sprBSLiability_Sheet1.Cells(s_row, 5).Tag = dt.Rows(i)("Description").ToString().Trim() Then
                        ' Val reads the leading numeric part of the text. For example, "1250.50"
                        ' gives 1250.5, "1,250" gives 1 because parsing stops at the comma, and
                        ' empty or non-numeric text gives 0. The result is stored as a number
                        ' through Value.
                        sprBSLiability_Sheet1.Cells(s_row, 6).Value = Val(dt.Rows(i)("Amount").ToString())
                        ' The search stops at the first matching row, so a later row carrying the
                        ' same tag keeps its previous value.
                        Exit For
                    End If
                Next

                ' The asset sheet is searched even after a liability match, so a description
                ' tagged on both sheets fills both. A description that matches neither sheet is
                ' dropped without notice.
                For s_row As Integer = 0 To sprBSAsset_Sheet1.NonEmptyRowCount - 1
                    If sprBSAsset_Sheet1.Cells(s_row, 5).Tag = dt.Rows(i)("Description").ToString().Trim() Then
                        sprBSAsset_Sheet1.Cells(s_row, 6).Value = Val(dt.Rows(i)("Amount").ToString())
                        Exit For
                    End If
                Next
            Next

        End If
        ' Only the asset sheet's change handler is run after loading, and it runs even when the
        ' query returned no rows.
        sprBSAsset_Change(Nothing, Nothing)

    End Sub
End Class
