/*
 * Loads the ITR-5 manufacturing, trading and profit-and-loss spreadsheets for the current assessee
 * from the database, then has each sheet recompute itself. FillSchedulePL first zeroes the
 * presumptive-income rows of the P&L sheet and adds into them the per-business figures from
 * BookAccountDetails joined with BusinessProfessionDetails for the assessment year. It then counts
 * FinPLFirm records for the financial year. With none, it only runs the three sheets' change
 * handlers. Otherwise it copies summed FinPLFirm columns into fixed cells, adds them onto the
 * presumptive totals, rebuilds the detail DataTables behind several lines, and recalculates.
 * TPITRMod1 supplies the assessee number, AY, FY and the shared SQL string.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.ComponentModel;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR5U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills every sheet from stored data in two passes. The first pass only touches the
        /// presumptive rows of the P&amp;L sheet. The second pass overwrites the fixed cells and
        /// adds onto those presumptive rows, so the first pass must always run before it. Callers
        /// get no return value; the results are the sheet cells and the cleared-and-refilled detail
        /// tables.
        /// </summary>
        private void FillSchedulePL()
        {
            // Every amount this method writes goes to column 6 of its sheet. Column 5 is only
            // read, for its Tag, which labels the detail rows copied into the DataTables below.
            short cellCell = 6;

            // Zeroes the presumptive rows before anything is added to them. The loop and the later
            // FinPLFirm pass both add onto the current cell value, so without this reset a second
            // call would double every total. Several zeroed rows (112, 116, 123, 125, 130, 132,
            // 137, 140) are never written again here, so they stay 0 unless a change handler fills
            // them.
            sprPLAccount_Sheet1.Cells[109, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[110, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[111, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[112, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[114, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[115, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[116, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[118, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[119, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[120, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[121, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[122, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[123, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[125, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[126, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[127, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[128, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[129, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[130, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[132, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[133, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[134, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[135, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[136, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[137, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[140, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[141, cellCell].Value = 0;
            sprPLAccount_Sheet1.Cells[142, cellCell].Value = 0;

            // Returns one row per business or profession recorded for the assessee in the current
            // assessment year. Each row pairs the book-account figures with that business's
            // Business label and AuditSection, joined on assessee, AY and SrNo = BussSrNo. Single
            // quotes in the AY are doubled so the string literal stays intact. If nothing matches,
            // the loop below does not run and the zeroed rows stay 0.
            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per," +
                               "B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit," +
                               "B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business," +
                               "A.AuditSection from BookAccountDetails as B inner Join " +
                               " BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY " +
                               "and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY.Replace("'", "''") + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";


            DataTable dttp = new DataTable();
            dttp = Connect.GetTable(TPITRMod1.strsql);


            // Adds each business's figures into rows shared by all businesses of the same kind.
            // Two 44AD businesses therefore end up as one summed set of cells, not separate
            // entries.
            for (var i = 0; i <= dttp.Rows.Count - 1; i++)
            {
                // Upper-casing makes the label test case-insensitive, because StrComp with no
                // compare argument does an exact binary comparison. A NULL Business value becomes
                // an empty string through DBNull.ToString and drops through to the final branch.
                string tstc = Strings.UCase(dttp.Rows[i]["Business"].ToString());
                // 44AD businesses feed sheet rows 109–111, 114 and 115.
                if (Strings.StrComp(tstc, "44AD DETAILS") == 0)
                {
                    // Row 109 collects the AccountGTO column and row 110 the 44AD cash receipts.
                    // Conversion.Val turns an empty or non-numeric string into 0, so NULL columns
                    // add nothing.
                    sprPLAccount_Sheet1.Cells[109, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, cellCell].Value) + Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[110, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, cellCell].Value) + Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());

                    // Row 111 takes the larger of TotalTurnOver and GrossReceipts, less AccountGTO
                    // and the cash receipts. Example: turnover 500000, gross receipts 600000,
                    // AccountGTO 200000, cash 100000 gives 600000 − 200000 − 100000 = 300000 added
                    // to row 111. When the two are equal the else branch uses TotalTurnOver, which
                    // is the same value. If AccountGTO plus cash exceed the chosen figure, a
                    // negative amount is added.
                    if (Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()))
                        sprPLAccount_Sheet1.Cells[111, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[111, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, cellCell].Value) + Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44AD"].ToString());

                    // Row 114 adds whichever of Account6per and GTO6PerAbove is larger. Example:
                    // 12000 against 15000 adds 15000. On a tie the else branch adds GTO6PerAbove,
                    // the same amount.
                    if (Conversion.Val(dttp.Rows[i]["Account6per"].ToString()) > Conversion.Val(dttp.Rows[i]["GTO6PerAbove"].ToString()))
                        sprPLAccount_Sheet1.Cells[114, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Account6per"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[114, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GTO6PerAbove"].ToString());

                    // Row 115 follows the same larger-of rule with DeemedProfit and GTO8PerAbove.
                    // Example: 40000 against 32000 adds 40000.
                    if (Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dttp.Rows[i]["GTO8PerAbove"].ToString()))
                        sprPLAccount_Sheet1.Cells[115, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, cellCell].Value) + Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[115, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GTO8PerAbove"].ToString());

                }
                else if (Strings.StrComp(tstc, "44ADA DETAILS") == 0)
                {

                    // 44ADA professions feed rows 118–120 and 122. Row 118 gets AccountGTO and row
                    // 119 the 44ADA cash receipts.
                    sprPLAccount_Sheet1.Cells[118, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[118, cellCell].Value) + Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[119, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[119, cellCell].Value) + Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());

                    // Row 120 uses the same formula as row 111, but subtracts the 44ADA cash
                    // column instead of the 44AD one.
                    if (Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()))
                        sprPLAccount_Sheet1.Cells[120, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[120, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, cellCell].Value) + Conversion.Val(dttp.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dttp.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dttp.Rows[i]["CashRecp44ADA"].ToString());


                    // Row 122 adds the larger of DeemedProfit and NetProfit44AD. The
                    // "Deemedprofit" spelling still resolves, because DataTable column lookup
                    // falls back to a case-insensitive match. Row 121 is not touched in this loop;
                    // it only receives PL_44ADA_gr later.
                    if (Conversion.Val(dttp.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dttp.Rows[i]["NetProfit44AD"].ToString()))
                        sprPLAccount_Sheet1.Cells[122, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Deemedprofit"].ToString());
                    else
                        sprPLAccount_Sheet1.Cells[122, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, cellCell].Value) + Conversion.Val(dttp.Rows[i]["NetProfit44AD"].ToString());

                }
                else if (Strings.StrComp(tstc, "44AE DETAILS") != 0)
                {

                    // Any Business label other than 44AD, 44ADA or 44AE, including an empty one,
                    // is routed by its AuditSection text. That text is compared exactly, with no
                    // upper-casing. A 44AE row, or an AuditSection matching neither string below,
                    // adds nothing to the sheet.
                    string tcpk = dttp.Rows[i]["AuditSection"].ToString();
                    if (Strings.StrComp(tcpk, "Business not u/s 44AD") == 0)
                    {
                        // Rows 126–129 collect business figures: account-payee receipts, the rest
                        // of gross receipts, gross profit and expenses. Example: GrossReceipts
                        // 800000 with GrossReceiptsacPayee 650000 adds 650000 to row 126 and
                        // 150000 to row 127.
                        sprPLAccount_Sheet1.Cells[126, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[126, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[127, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[127, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[128, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[129, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Expences"].ToString());
                    }
                    else if (Strings.StrComp(tcpk, "Profession not u/s 44ADA") == 0)
                    {
                        // Rows 133–136 apply the same split to professions: account-payee
                        // receipts, remaining receipts (GrossReceipts − GrossReceiptsacPayee),
                        // gross profit and expenses.
                        sprPLAccount_Sheet1.Cells[133, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[133, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[134, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[134, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dttp.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[135, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, cellCell].Value) + Conversion.Val(dttp.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[136, cellCell].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, cellCell].Value) + Conversion.Val(dttp.Rows[i]["Expences"].ToString());
                    }

                }
            }

            // Counts the FinPLFirm records for this assessee and financial year, which decides
            // whether the second pass runs. Math.Round of Val turns an empty or non-numeric result
            // into 0, so an empty answer takes the early-return path.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
            if (Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))) <= 0)
            {
                // With no FinPLFirm record, the handlers are invoked directly with null sender and
                // arguments so the sheets recompute from the presumptive rows just filled. The
                // method then returns. The manufacturing and trading cells, the other P&L cells
                // and the detail DataTables keep whatever they held before this call.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
                return;
            }

            // Sums every FinPLFirm column for the assessee and financial year across all
            // businesses. An aggregate with no GROUP BY yields exactly one row, even when no
            // record matches, and then each sum is NULL. Every alias equals the column name the
            // code reads below, so renaming a column means changing both the SUM and the lookup.
            TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, " +
                    "SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax," +
                    "SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, " +
                    "SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI," +
                    "SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, " +
                    "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, " +
                    "SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, " +
                    "SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome," +
                    "SUM(RawMaterialCS) AS RawMaterialCS, " +
                    "SUM(WorkInProgressCS) AS WorkInProgressCS, " +
                    "SUM(FinishedGoodsCS) AS FinishedGoodsCS, " +
                    "SUM(RawMaterialOS) AS RawMaterialOS, " +
                    "SUM(WorkInProgressOS) AS WorkInProgressOS, " +
                    "SUM(FinishedGoodsOS) AS FinishedGoodsOS, " +
                    "SUM(Purchases) AS Purchases, " +
                    "SUM(CustomDuty) AS CustomDuty, " +
                    "SUM(CounterVailingDuty) AS CounterVailingDuty, " +
                    "SUM(SplAdditionalDuty) AS SplAdditionalDuty," +
                    "SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, " +
                    "SUM(ServiceTaxDT) AS ServiceTaxDT, " +
                    "SUM(VatSalesTaxDT) AS VatSalesTaxDT, " +
                    "SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, " +
                    "SUM(Freight) AS Freight," +
                    "SUM(ConsumptionToStores) AS ConsumptionToStores, " +
                    "SUM(PowerAndFuels) AS PowerAndFuels, " +
                    "SUM(Rent) AS Rent, " +
                    "SUM(RepairToBuilding) AS RepairToBuilding, " +
                    "SUM(RepairToMachinery) AS RepairToMachinery," +
                    "SUM(SalariesAndWages) AS SalariesAndWages, " +
                    "SUM(Bonus) AS Bonus, " +
                    "SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, " +
                    "SUM(LeaveEncashment)  AS LeaveEncashment, " +
                    "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit," +
                    "SUM(ContSupernnuationFund) AS ContSupernnuationFund, " +
                    "SUM(ContProvidentFund) AS ContProvidentFund, " +
                    "SUM(ContGratuityFund) AS ContGratuityFund, " +
                    "SUM(ContOtherFund) AS ContOtherFund, " +
                    "SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp," +
                    "SUM(MedicalInsurance) AS MedicalInsurance, " +
                    "SUM(LifeInsurance) AS LifeInsurance, " +
                    "SUM(KeymanInsurance) AS KeymanInsurance, " +
                    "SUM(OtherInsurance) AS OtherInsurance, " +
                    "SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, " +
                    "SUM(Entertainment) AS Entertainment, " +
                    "SUM(Hospitality) AS Hospitality," +
                    "SUM(Conference) AS Conference, " +
                    "SUM(SalesPromotion) AS SalesPromotion, " +
                    "SUM(Advertisement) AS Advertisement, " +
                    "SUM(CommissionForeignComp) AS CommissionForeignComp, " +
                    "SUM(CommissionOther) AS CommissionOther, " +
                    "SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, " +
                    "SUM(RoyaltyOther) AS RoyaltyOther, " +
                    "SUM(ConsultForeignComp) AS ConsultForeignComp, " +
                    "SUM(ConsultOther)  AS ConsultOther,   " +
                    "SUM(HotelLodging) AS HotelLodging, " +
                    "SUM(TravellingExpense) AS TravellingExpense, " +
                    "SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, " +
                    "SUM(ConveyanceExpense)  AS ConveyanceExpense, " +
                    "SUM(TelephoneExpense) AS TelephoneExpense, " +
                    "SUM(GuestHouseExpense) AS GuestHouseExpense, " +
                    "SUM(ClubExpense) AS ClubExpense, " +
                    "SUM(FestivalExpense) AS FestivalExpense, " +
                    "SUM(Scholarship) AS Scholarship, " +
                    "SUM(Gift) AS Gift, " +
                    "SUM(Donation) AS Donation, " +
                    "SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, " +
                    "SUM(ServiceTaxGT) AS ServiceTaxGT, " +
                    "SUM(VatSalesGT) AS VatSalesGT," +
                    "SUM(CessGT) AS CessGT, " +
                    "SUM(AnyOtherCessGT) AS AnyOtherCessGT, " +
                    "SUM(AuditFee) AS AuditFee, " +
                    "SUM(OtherExpenses) AS OtherExpenses, " +
                    "SUM(BadDebts) AS BadDebts, " +
                    "SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore," +
                    "SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, " +
                    "SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, " +
                    "SUM(OtherProvision) AS OtherProvision, " +
                    "SUM(InterestForeignComp) AS InterestForeignComp," +
                    "SUM(InterstOthers) AS InterstOthers, " +
                    "SUM(Depreciation) AS Depreciation, " +
                    "SUM(CurrentTaxProvision) AS CurrentTaxProvision," +
                    "SUM(DeferredTaxProvision) AS DeferredTaxProvision, " +
                    "SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, " +
                    "SUM(ReservedAndSurplus) AS ReservedAndSurplus, " +
                    "SUM(SalaryRenumeration) AS SalaryRenumeration," +
                    "SUM(InterestAmountInindia) AS InterestAmountInindia , " +
                    "SUM(InterestOthersInIndia) AS InterestOthersInIndia," +
                    "SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, " +
                    "SUM(GrossReceiptsOth) AS GrossReceiptsOth, " +
                    "SUM(GrossExpenses) AS GrossExpenses," +
                    "sum(GrossProfit) as GrossProfit, " +
                    "SUM(NetProfit) AS NetProfit," +
                    "SUM(CGST) AS CGST," +
                    "sum(SGST) as SGST," +
                    "sum(IGST) as IGST," +
                    "sum(UGST) as UGST," +
                    "sum(CGSTOnPurchase) as CGSTOnPurchase," +
                    "sum(SGSTOnPurchase) as SGSTOnPurchase," +
                    "sum(IGSTOnPurchase) as IGSTOnPurchase," +
                    "sum(UGSTOnPurchase) as UGSTOnPurchase," +
                    "sum(CGSTPaid) as CGSTPaid," +
                    "sum(SGSTPaid) as SGSTPaid," +
                    "sum(IGSTPaid) as IGSTPaid," +
                    "sum(UGSTPaid) as UGSTPaid," +
                    "SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,  " +
                    "sum(GrossReceiptsProfession) as GrossReceiptsProfession," +
                    "sum(GrossProfitProfession) as GrossProfitProfession," +
                    "sum(GrossProfession) as GrossProfession, " +
                    "sum(ExpencesPYProfession) as ExpencesPYProfession, " +
                    "sum(manu_Purchase) as manu_Purchase " +
                    ",sum(manu_DirectWages) as manu_DirectWages " +
                    ",sum(manu_Carriageinward) as manu_Carriageinward " +
                    ",sum(manu_Power) as manu_Power" +
                    ",sum(manu_OtherDirect) as manu_OtherDirect" +
                    ",sum(manu_Indirectwages) as manu_Indirectwages" +
                    ",sum(manu_FactoryRent) as manu_FactoryRent" +
                    ",sum(manu_FactoryInsu) as manu_FactoryInsu" +
                    ",sum(manu_FactoryFuel) as manu_FactoryFuel" +
                    ",sum(manu_FactoryGen) as manu_FactoryGen" +
                    ",sum(manu_Depreciation) as manu_Depreciation" +
                    ",sum(tra_Carriageinward) as tra_Carriageinward" +
                    ",sum(tra_power) as tra_power" +
                    ",sum(tra_otherExpe) as tra_otherExpe" +
                    ",sum(PL_44AD_acgr) as PL_44AD_acgr" +
                    ",sum(PL_44AD_Cash) as PL_44AD_Cash" +
                    ",sum(PL_44AD_othgr) as PL_44AD_othgr" +
                    ",sum(PL_44AD_6per) as PL_44AD_6per" +
                    ",sum(PL_44AD_8per) as PL_44AD_8per" +
                    ",sum(PL_44ADA_gr) as PL_44ADA_gr" +
                    ",sum(PL_44ADA_acgr) as PL_44ADA_acgr" +
                    ",sum(PL_44ADA_Cash) as PL_44ADA_Cash" +
                    ",sum(PL_44ADA_othgr) as PL_44ADA_othgr" +
                    ",sum(PL_44ADA)as PL_44ADA" +
                    ",sum(PL_44AEgr) as PL_44AEgr" +
                    ",sum(PL_profe_gr_ac) as PL_profe_gr_ac" +
                    ",sum(PL_spe_gr) as PL_spe_gr" +
                    ",sum(PL_spe_profit) as PL_spe_profit" +
                    ",sum(PL_spe_exp) as PL_spe_exp" +
                    ",sum(Inv_FMV) as Inv_FMV" +
                    ",sum(IntraDayTurnover) as IntraDayTurnover" +
                    ",sum(IntraDayIncome) as IntraDayIncome" +
                    " FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' ";

            DataTable dt = new DataTable();
            dt = Connect.GetTable(TPITRMod1.strsql);

            // The aggregate always yields one row, so this check only skips the second pass when
            // GetTable returns an empty table.
            if (dt.Rows.Count > 0)
            {
                // Manufacturing sheet: opening stocks go to rows 1–2, direct costs to 4–9, factory
                // overheads to 12–17 and closing stocks to 21–22. Rows not written here keep their
                // contents for the change handler. A NULL sum reads as an empty string and Val
                // makes it 0.
                sprManuAc_Sheet1.Cells[1, cellCell].Value = Conversion.Val(dt.Rows[0]["RawMaterialOS"].ToString());
                sprManuAc_Sheet1.Cells[2, cellCell].Value = Conversion.Val(dt.Rows[0]["WorkInProgressOS"].ToString());

                sprManuAc_Sheet1.Cells[4, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                sprManuAc_Sheet1.Cells[5, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                sprManuAc_Sheet1.Cells[7, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                sprManuAc_Sheet1.Cells[8, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                sprManuAc_Sheet1.Cells[9, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());
                sprManuAc_Sheet1.Cells[12, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                sprManuAc_Sheet1.Cells[13, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                sprManuAc_Sheet1.Cells[14, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                sprManuAc_Sheet1.Cells[15, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                sprManuAc_Sheet1.Cells[16, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                sprManuAc_Sheet1.Cells[17, cellCell].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());
                sprManuAc_Sheet1.Cells[21, cellCell].Value = Conversion.Val(dt.Rows[0]["RawMaterialCS"].ToString());
                sprManuAc_Sheet1.Cells[22, cellCell].Value = Conversion.Val(dt.Rows[0]["WorkInProgressCS"].ToString());

                // Trading sheet revenue: sale of goods, sale of services and other operating
                // revenue go to rows 2–4.
                sprTrading_Sheet1.Cells[2, cellCell].Value = Conversion.Val(dt.Rows[0]["SaleOfGoods"].ToString());
                sprTrading_Sheet1.Cells[3, cellCell].Value = Conversion.Val(dt.Rows[0]["SaleOfService"].ToString());
                sprTrading_Sheet1.Cells[4, cellCell].Value = Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString());
                // Clears the other-operating-revenue detail table before any reload, so lines from
                // an earlier assessee or call cannot survive. When the summed revenue is 0, the
                // table is left empty.
                dtPL_TR_OOR.Clear();
                if (Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString()) != 0)
                {


                    // Fetches the detail lines behind the other-operating-revenue total, matched
                    // by the exact Header text. Only lines whose business name also has a
                    // FinPLFirm record in the same financial year are included. The AY filter is
                    // not used here; FY alone selects the year.
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        // Copies each detail line into the table in a fixed shape: assessee, AY, a
                        // description label, the text from the "Discription" column as Col1, the
                        // amount as Col2 and the ITR type. Val turns a non-numeric Amount into 0.
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_TR_OOR.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The description is the Tag of column 5 on the same sheet row the
                            // total went to, row 4. This ties each detail line to the spreadsheet
                            // line it breaks down.
                            dr["Description"] = sprTrading_Sheet1.Cells[4, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_TR_OOR.Rows.Add(dr);

                        }
                    }
                }


                // Row 6 receives GrossProfession. Rows 8–15 receive the duties and taxes on sales,
                // with the four GST components in rows 11–14.
                sprTrading_Sheet1.Cells[6, cellCell].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());
                sprTrading_Sheet1.Cells[8, cellCell].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuty"].ToString());
                sprTrading_Sheet1.Cells[9, cellCell].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                sprTrading_Sheet1.Cells[10, cellCell].Value = Conversion.Val(dt.Rows[0]["VATSalesTax"].ToString());
                sprTrading_Sheet1.Cells[11, cellCell].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                sprTrading_Sheet1.Cells[12, cellCell].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                sprTrading_Sheet1.Cells[13, cellCell].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                sprTrading_Sheet1.Cells[14, cellCell].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                sprTrading_Sheet1.Cells[15, cellCell].Value = Conversion.Val(dt.Rows[0]["AnyOtherTax"].ToString());
                // Closing finished goods go to row 18, opening finished goods to row 20 and
                // purchases to row 21. Rows 23–25 receive the trading direct expenses.
                sprTrading_Sheet1.Cells[18, cellCell].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsCS"].ToString());
                sprTrading_Sheet1.Cells[20, cellCell].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsOS"].ToString());
                sprTrading_Sheet1.Cells[21, cellCell].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());
                sprTrading_Sheet1.Cells[23, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                sprTrading_Sheet1.Cells[24, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                sprTrading_Sheet1.Cells[25, cellCell].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                // Same clear-then-reload pattern as the operating-revenue detail, driven by a
                // non-zero tra_otherExpe. These lines are labelled with the Tag of row 25.
                dtPL_TR_ODE.Clear();
                if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0)
                {


                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_TR_ODE.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprTrading_Sheet1.Cells[25, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_TR_ODE.Rows.Add(dr);

                        }
                    }
                }


                // Duties and taxes on purchases fill rows 28–38, including the four
                // GST-on-purchase components in rows 34–37. The intraday turnover and income go to
                // rows 42–43.
                sprTrading_Sheet1.Cells[28, cellCell].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                sprTrading_Sheet1.Cells[29, cellCell].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                sprTrading_Sheet1.Cells[30, cellCell].Value = Conversion.Val(dt.Rows[0]["SplAdditionalDuty"].ToString());
                sprTrading_Sheet1.Cells[31, cellCell].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyDT"].ToString());
                sprTrading_Sheet1.Cells[32, cellCell].Value = Conversion.Val(dt.Rows[0]["ServiceTaxDT"].ToString());
                sprTrading_Sheet1.Cells[33, cellCell].Value = Conversion.Val(dt.Rows[0]["VatSalesTaxDT"].ToString());
                sprTrading_Sheet1.Cells[34, cellCell].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[35, cellCell].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[36, cellCell].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[37, cellCell].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[38, cellCell].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxDT"].ToString());
                sprTrading_Sheet1.Cells[42, cellCell].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                sprTrading_Sheet1.Cells[43, cellCell].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());

                // Other-income rows 2–12 of the P&L sheet are written through Text as the string
                // form of the Val result. Example: "1500.50" becomes 1500.5 and is shown as
                // "1500.5". A NULL sum shows as "0".
                sprPLAccount_Sheet1.Cells[2, cellCell].Text = Conversion.Val(dt.Rows[0]["RentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[3, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[4, cellCell].Text = Conversion.Val(dt.Rows[0]["DividendOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[5, cellCell].Text = Conversion.Val(dt.Rows[0]["InterestOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[6, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnFixdAssetOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[7, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[8, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[9, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnCurrFluctationOI"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[10, cellCell].Text = Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[11, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnAgriIncome"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[12, cellCell].Text = Conversion.Val(dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString()).ToString();

                // Clears the any-other-income detail before the conditional reload below.
                dtPL_AOI.Clear();
                // Unlike the trading details, this tests for a non-empty string, not a non-zero
                // amount. The query therefore runs whenever the summed column is not NULL, even if
                // its total is 0. It is skipped only when no FinPLFirm row held a value.
                if (Strings.StrComp(dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString(), "") != 0)
                {



                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_AOI.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // Detail lines are labelled with the Tag of row 12, the row that holds
                            // their total.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[12, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_AOI.Rows.Add(dr);

                        }
                    }
                }

                // Operating expenses go to rows 15–20, and salaries, bonus and employee benefits
                // to rows 22–31, each as the Val text of its sum.
                sprPLAccount_Sheet1.Cells[15, cellCell].Text = Conversion.Val(dt.Rows[0]["Freight"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[16, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsumptionToStores"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[17, cellCell].Text = Conversion.Val(dt.Rows[0]["PowerAndFuels"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[18, cellCell].Text = Conversion.Val(dt.Rows[0]["Rent"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[19, cellCell].Text = Conversion.Val(dt.Rows[0]["RepairToBuilding"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[20, cellCell].Text = Conversion.Val(dt.Rows[0]["RepairToMachinery"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[22, cellCell].Text = Conversion.Val(dt.Rows[0]["SalariesAndWages"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[23, cellCell].Text = Conversion.Val(dt.Rows[0]["Bonus"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[24, cellCell].Text = Conversion.Val(dt.Rows[0]["ReimbursementOfMedicalExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[25, cellCell].Text = Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[26, cellCell].Text = Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[27, cellCell].Text = Conversion.Val(dt.Rows[0]["ContSupernnuationFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[28, cellCell].Text = Conversion.Val(dt.Rows[0]["ContProvidentFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[29, cellCell].Text = Conversion.Val(dt.Rows[0]["ContGratuityFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[30, cellCell].Text = Conversion.Val(dt.Rows[0]["ContOtherFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[31, cellCell].Text = Conversion.Val(dt.Rows[0]["AnyOtherBenefitToEmp"].ToString()).ToString();
                // Row 34 receives the raw summed text, which may be empty when the sum is NULL.
                // Row 33 shows "Yes" only when that sum is above 0. Example: "0" or an empty value
                // gives "No", while "2500" gives "Yes".
                sprPLAccount_Sheet1.Cells[34, cellCell].Text = dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
                if (Conversion.Val(dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0)
                {
                    sprPLAccount_Sheet1.Cells[33, cellCell].Text = "Yes";
                }
                else
                {
                    sprPLAccount_Sheet1.Cells[33, cellCell].Text = "No";
                }
                // Insurance, staff welfare, entertainment, promotion, commission, royalty,
                // consultancy, travel and other listed expenses fill rows 36–69. Row numbers skip
                // between groups, and skipped rows are left as they were.
                sprPLAccount_Sheet1.Cells[36, cellCell].Text = Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[37, cellCell].Text = Conversion.Val(dt.Rows[0]["LifeInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[38, cellCell].Text = Conversion.Val(dt.Rows[0]["KeymanInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[39, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[41, cellCell].Text = Conversion.Val(dt.Rows[0]["WorkMenStaffExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[42, cellCell].Text = Conversion.Val(dt.Rows[0]["Entertainment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[43, cellCell].Text = Conversion.Val(dt.Rows[0]["Hospitality"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[44, cellCell].Text = Conversion.Val(dt.Rows[0]["Conference"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[45, cellCell].Text = Conversion.Val(dt.Rows[0]["SalesPromotion"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[46, cellCell].Text = Conversion.Val(dt.Rows[0]["Advertisement"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[48, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[49, cellCell].Text = Conversion.Val(dt.Rows[0]["CommissionOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[52, cellCell].Text = Conversion.Val(dt.Rows[0]["RoyaltyForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[53, cellCell].Text = Conversion.Val(dt.Rows[0]["RoyaltyOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[56, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsultForeignComp"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[57, cellCell].Text = Conversion.Val(dt.Rows[0]["ConsultOther"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[59, cellCell].Text = Conversion.Val(dt.Rows[0]["HotelLodging"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[60, cellCell].Text = Conversion.Val(dt.Rows[0]["TravellingExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[61, cellCell].Text = Conversion.Val(dt.Rows[0]["ForeignTravellingExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[62, cellCell].Text = Conversion.Val(dt.Rows[0]["ConveyanceExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[63, cellCell].Text = Conversion.Val(dt.Rows[0]["TelephoneExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[64, cellCell].Text = Conversion.Val(dt.Rows[0]["GuestHouseExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[65, cellCell].Text = Conversion.Val(dt.Rows[0]["ClubExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[66, cellCell].Text = Conversion.Val(dt.Rows[0]["FestivalExpense"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[67, cellCell].Text = Conversion.Val(dt.Rows[0]["Scholarship"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[68, cellCell].Text = Conversion.Val(dt.Rows[0]["Gift"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[69, cellCell].Text = Conversion.Val(dt.Rows[0]["Donation"].ToString()).ToString();
                // Taxes and cess paid, including the four GST-paid components in rows 75–78, fill
                // rows 71–79. Audit fee goes to row 81 and salary remuneration to row 82.
                sprPLAccount_Sheet1.Cells[71, cellCell].Text = Conversion.Val(dt.Rows[0]["UnionExciseDutyGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[72, cellCell].Text = Conversion.Val(dt.Rows[0]["ServiceTaxGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[73, cellCell].Text = Conversion.Val(dt.Rows[0]["VatSalesGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[74, cellCell].Text = Conversion.Val(dt.Rows[0]["CessGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[75, cellCell].Text = Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[76, cellCell].Text = Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[77, cellCell].Text = Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[78, cellCell].Text = Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[79, cellCell].Text = Conversion.Val(dt.Rows[0]["AnyOtherCessGT"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[81, cellCell].Text = Conversion.Val(dt.Rows[0]["AuditFee"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[82, cellCell].Text = Conversion.Val(dt.Rows[0]["SalaryRenumeration"].ToString()).ToString();
                // Clears the other-expenses detail. As with any other income, the reload runs
                // whenever the summed OtherExpenses text is non-empty.
                dtPL_OthEx.Clear();
                if (Strings.StrComp(dt.Rows[0]["OtherExpenses"].ToString(), "") != 0)
                {



                    // Header text must match the stored value exactly, including its spelling, or
                    // no detail lines load.
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_OthEx.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // Labelled with the Tag of row 83, where the other-expenses total is
                            // written just after this block.
                            dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_OthEx.Rows.Add(dr);

                        }
                    }
                }
                // Writing the total after the detail load makes no difference to the load, because
                // the query does not read this cell.
                sprPLAccount_Sheet1.Cells[83, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherExpenses"].ToString()).ToString();

                // Bad-debt detail: the same non-empty-string rule, with the Header "Bad debts-PL
                // Account" and lines labelled from row 84's Tag.
                dtPL_BadD.Clear();
                if (Strings.StrComp(dt.Rows[0]["BadDebts"].ToString(), "") != 0)
                {


                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "')";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {
                            DataRow dr;
                            dr = dtPL_BadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            dr["ITRType"] = "ITR-5";
                            dtPL_BadD.Rows.Add(dr);

                        }
                    }
                }
                sprPLAccount_Sheet1.Cells[84, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebts"].ToString()).ToString();

                // Row 85 is written first because the condition below reads this cell back to
                // decide whether to load its breakdown. Moving the write after that check would
                // test the cell's old contents.
                sprPLAccount_Sheet1.Cells[85, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhMore"].ToString()).ToString();
                // Clears the larger-bad-debt breakdown so the table is empty whenever row 85 holds
                // 0.
                dtPL_OthBadD.Clear();
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[85, cellCell].Value) != 0)
                {




                    // Pulls the stored breakdown rows for the larger bad debts from IT_TablePrint.
                    // The rows are picked by assessee and by the fixed Description 'PLBaddbts',
                    // not by business name.
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY.Replace("'", "''") + "' and Description='PLBaddbts'";

                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);

                    if (dt1.Rows.Count > 0)
                    {
                        for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                        {

                            DataRow dr;
                            // Source columns are shifted on copy. Col1 stays Col1, source
                            // Col3–Col10 become Col2–Col9, and source Col2 moves to Col10. All
                            // values are copied as text, without Val.
                            dr = dtPL_OthBadD.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            dr["Description"] = sprPLAccount_Sheet1.Cells[85, 5].Tag;
                            dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                            dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                            dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                            dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                            dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                            dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                            // Only this field passes through TPITRMod1.EncodeState. Every other
                            // column is copied as stored.
                            dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                            dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                            dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                            dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                            dr["ITRType"] = "ITR-5";
                            dtPL_OthBadD.Rows.Add(dr);

                        }
                    }

                }
                // Smaller bad debts, the provision for doubtful debts and other provisions go to
                // rows 86, 88 and 89.
                sprPLAccount_Sheet1.Cells[86, cellCell].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhLess"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[88, cellCell].Text = Conversion.Val(dt.Rows[0]["ProvisoForDoubtfulDebt"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[89, cellCell].Text = Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()).ToString();

                // Interest rows 93–97 are written through Value as numbers, while most P&L rows
                // above are written through Text as strings.
                sprPLAccount_Sheet1.Cells[93, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestForeignComp"].ToString());
                sprPLAccount_Sheet1.Cells[94, cellCell].Value = Conversion.Val(dt.Rows[0]["InterstOthers"].ToString());

                sprPLAccount_Sheet1.Cells[96, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestAmountInindia"].ToString());
                sprPLAccount_Sheet1.Cells[97, cellCell].Value = Conversion.Val(dt.Rows[0]["InterestOthersInIndia"].ToString());
                // Depreciation, current and deferred tax provisions, brought-forward losses and
                // reserves go to rows 99–106.
                sprPLAccount_Sheet1.Cells[99, cellCell].Text = Conversion.Val(dt.Rows[0]["Depreciation"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[101, cellCell].Text = Conversion.Val(dt.Rows[0]["CurrentTaxProvision"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[102, cellCell].Text = Conversion.Val(dt.Rows[0]["DeferredTaxProvision"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[104, cellCell].Text = Conversion.Val(dt.Rows[0]["BFLossesFrmPreviousYr"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[106, cellCell].Text = Conversion.Val(dt.Rows[0]["ReservedAndSurplus"].ToString()).ToString();
                // These rows add the FinPLFirm totals onto the amounts the first loop accumulated.
                // The two Val results are added as numbers, and appending "" then turns the sum
                // into text. Example: row 109 holding 200000 from the loop plus PL_44AD_acgr of
                // 50000 becomes "250000".
                sprPLAccount_Sheet1.Cells[109, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[109, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[110, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[110, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[111, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[111, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[114, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[114, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[115, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[115, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[118, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[118, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[119, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[119, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[120, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[120, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString()) + "";
                // Row 121 is zeroed earlier but never touched by the loop, so it ends up holding
                // only the summed PL_44ADA_gr.
                sprPLAccount_Sheet1.Cells[121, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[121, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[122, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[122, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString()) + "";
                // Business rows 126–129 add the FinPLFirm account-payee receipts, other receipts,
                // gross profit and gross expenses onto the loop's per-business totals.
                sprPLAccount_Sheet1.Cells[126, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[126, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[127, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[127, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[128, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[128, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[129, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[129, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossExpenses"].ToString()) + "";
                // Profession rows 133–136 add their FinPLFirm counterparts the same way.
                sprPLAccount_Sheet1.Cells[133, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[133, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[134, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[134, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[135, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[135, cellCell].Value)) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[136, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[136, cellCell].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString()) + "";
                // Rows 141–143 add the summed PL_spe_gr, PL_spe_profit and PL_spe_exp values onto
                // each cell's current value.
                sprPLAccount_Sheet1.Cells[141, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[141, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[142, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[142, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString()) + "";
                sprPLAccount_Sheet1.Cells[143, cellCell].Text = Conversion.Val((sprPLAccount_Sheet1.Cells[143, cellCell].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString()) + "";


                // Once every cell is written, the three change handlers run in the same order as
                // on the early-return path, so all totals are derived from the finished inputs.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);


            }
        }
    }
}
