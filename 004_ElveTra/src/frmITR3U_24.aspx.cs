/*
 * Builds the ITR-3 profit and loss schedules on the form by reading an assessee's stored figures
 * from MySQL and writing them into three spreadsheet sheets: manufacturing, trading and P&L. It
 * first zeroes and then accumulates per-business turnover, receipts and profit totals into column
 * 6 of P&L rows 104 to 137, choosing target rows by the business type, nature or audit section of
 * each joined business record. It then checks whether FinPLIndOrHUF has any rows for the assessee
 * and financial year. If it has none, it reruns the three sheets' change handlers and stops, so
 * the P&L sheet keeps only those per-business totals. Otherwise one aggregate query sums every
 * FinPLIndOrHUF column across businesses, and the results are copied cell by cell. Several
 * in-memory detail tables are cleared and refilled with breakdown rows for the sheets, and the
 * per-business totals are topped up with the aggregate sums before the same three handlers run
 * again.
 */
using System.Linq;
using System.Data;

using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;

namespace ElveTra
{
    public partial class frmITR3U_24
    {
        /// <summary>
        /// Fills the manufacturing, trading and P&amp;L sheets for the current assessee, using the
        /// shared TPITRMod1 values for assessee number, assessment year and financial year. The
        /// method takes no arguments and returns nothing. All of its output goes into sheet cells
        /// and into the form-level DataTables dtPL_TR_OOR, dtPL_TR_ODE, dtPL_AOI, dtPL_OthEx,
        /// dtPL_BadD and dtPL_OthBadD. It can exit at two points, and both call the three sheet
        /// change handlers in the same order.
        /// </summary>
        void FillSchedulePL()
        {
            // Checked context makes integer overflow throw, which covers the loop counters here.
            // The amounts are doubles returned by Conversion.Val, so checked has no effect on
            // those sums.
            checked
            {
                // These cells act as accumulators for the business loop below, and later the
                // aggregate sums are added on top of them. They must be zeroed first, because both
                // stages add to the existing cell value instead of replacing it. Without the
                // reset, each call would stack new totals on the old ones. The reset covers rows
                // 104-107, 109-111, 113-117, 120-124, 128-131 and 135-137.
                sprPLAccount_Sheet1.Cells[104, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[105, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[106, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[107, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[109, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[110, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[111, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[113, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[114, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[115, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[116, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[117, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[120, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[121, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[122, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[123, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[124, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[128, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[129, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[130, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[131, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[135, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[136, 6].Value = 0;
                sprPLAccount_Sheet1.Cells[137, 6].Value = 0;

                // Assessment year and financial year are escaped before being placed inside quoted
                // literals in the SQL text. A null strAY becomes an empty string, so the AY filter
                // then matches only rows whose AY is empty.
                string strAYSql = MySqlHelper.EscapeString(TPITRMod1.strAY ?? "");
                string strFYSql = MySqlHelper.EscapeString(TPITRMod1.strFY.ToString());
                // Inner join of book-account figures to business details on assessee, assessment
                // year and business serial number (A.SrNo = B.BussSrNo). The query is stored in
                // the shared TPITRMod1.strsql, which is overwritten by each later query in this
                // method.
                TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + strAYSql + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";
                DataTable dt = Connect.GetTable(TPITRMod1.strsql);
                // One pass per joined business row. An empty result leaves every accumulator at
                // zero.
                for (var i1 = 0; i1 <= dt.Rows.Count - 1; i1++)
                {
                    // Only the Business column is upper-cased, so these three labels match in any
                    // letter case. The nested switches below compare BusOrProfNature and
                    // AuditSection exactly, case included.
                    switch (Strings.UCase(dt.Rows[i1]["Business"].ToString()))
                    {
                        case "44AD DETAILS":
                            // For each "44AD DETAILS" business, AccountGTO is added to row 104 and
                            // CashRecp44AD to row 105.
                            sprPLAccount_Sheet1.Cells[104, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString());
                            sprPLAccount_Sheet1.Cells[105, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(dt.Rows[i1]["CashRecp44AD"].ToString());

                            // Row 106 receives the larger of TotalTurnOver and GrossReceipts,
                            // minus what went to rows 104 and 105. For example, TotalTurnOver
                            // 500000, GrossReceipts 600000, AccountGTO 200000 and CashRecp44AD
                            // 100000 add 600000 - 200000 - 100000 = 300000. If the two bases are
                            // equal, the else branch gives the same result.
                            if (Conversion.Val(dt.Rows[i1]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()))
                            {
                                sprPLAccount_Sheet1.Cells[106, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i1]["CashRecp44AD"].ToString());
                            }
                            else
                            {
                                sprPLAccount_Sheet1.Cells[106, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value) + Conversion.Val(dt.Rows[i1]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i1]["CashRecp44AD"].ToString());
                            }

                            // Row 109 adds the larger of Account6per and GTO6PerAbove. On a tie,
                            // the else branch adds GTO6PerAbove, which is the same amount.
                            if (Conversion.Val(dt.Rows[i1]["Account6per"].ToString()) > Conversion.Val(dt.Rows[i1]["GTO6PerAbove"].ToString()))
                            {
                                sprPLAccount_Sheet1.Cells[109, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(dt.Rows[i1]["Account6per"].ToString());
                            }
                            else
                            {
                                sprPLAccount_Sheet1.Cells[109, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(dt.Rows[i1]["GTO6PerAbove"].ToString());
                            }

                            // Row 110 adds the larger of DeemedProfit and GTO8PerAbove. For
                            // example, 40000 against 48000 adds 48000.
                            if (Conversion.Val(dt.Rows[i1]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i1]["GTO8PerAbove"].ToString()))
                            {
                                sprPLAccount_Sheet1.Cells[110, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) + Conversion.Val(dt.Rows[i1]["DeemedProfit"].ToString());
                            }
                            else
                            {
                                sprPLAccount_Sheet1.Cells[110, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) + Conversion.Val(dt.Rows[i1]["GTO8PerAbove"].ToString());
                            }
                            break;

                        // "44ADA DETAILS" follows the 44AD pattern on rows 113-115, using
                        // CashRecp44ADA in place of CashRecp44AD. Row 116 is not touched here; it
                        // only gets the aggregate sum later.
                        case "44ADA DETAILS":
                            sprPLAccount_Sheet1.Cells[113, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString());
                            sprPLAccount_Sheet1.Cells[114, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(dt.Rows[i1]["CashRecp44ADA"].ToString());
                            // Row 115 takes the larger of TotalTurnOver and GrossReceipts, less
                            // the amounts added to rows 113 and 114 for this business.
                            if (Conversion.Val(dt.Rows[i1]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()))
                            {
                                sprPLAccount_Sheet1.Cells[115, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i1]["CashRecp44ADA"].ToString());
                            }
                            else
                            {
                                sprPLAccount_Sheet1.Cells[115, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) + Conversion.Val(dt.Rows[i1]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i1]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i1]["CashRecp44ADA"].ToString());
                            }
                            // Row 117 adds the larger of DeemedProfit and NetProfit44AD. For
                            // example, 90000 against 120000 adds 120000.
                            if (Conversion.Val(dt.Rows[i1]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i1]["NetProfit44AD"].ToString()))
                            {
                                sprPLAccount_Sheet1.Cells[117, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) + Conversion.Val(dt.Rows[i1]["Deemedprofit"].ToString());
                            }
                            else
                            {
                                sprPLAccount_Sheet1.Cells[117, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) + Conversion.Val(dt.Rows[i1]["NetProfit44AD"].ToString());
                            }
                            break;

                        // Businesses labelled "44AE DETAILS" contribute nothing to any
                        // accumulator.
                        case "44AE DETAILS":
                            break;

                        // Any other Business value is routed first by its nature of business, and
                        // then by its audit section.
                        default:
                            switch (dt.Rows[i1]["BusOrProfNature"].ToString())
                            {
                                // Speculation businesses add gross receipts, gross profit and
                                // expenses to rows 135, 136 and 137.
                                case "Speculation Business":
                                    sprPLAccount_Sheet1.Cells[135, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString());
                                    sprPLAccount_Sheet1.Cells[136, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossProfit"].ToString());
                                    sprPLAccount_Sheet1.Cells[137, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value) + Conversion.Val(dt.Rows[i1]["Expences"].ToString());
                                    break;
                                // Row 121 takes the account-payee part of gross receipts, and row
                                // 122 takes the rest. For example, GrossReceipts 800000 with
                                // GrossReceiptsacPayee 500000 adds 500000 to row 121 and 300000 to
                                // row 122. Gross profit goes to row 123 and expenses to row 124.
                                case "Specified Business":
                                    sprPLAccount_Sheet1.Cells[121, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                    sprPLAccount_Sheet1.Cells[122, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                    sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossProfit"].ToString());
                                    sprPLAccount_Sheet1.Cells[124, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value) + Conversion.Val(dt.Rows[i1]["Expences"].ToString());
                                    break;
                                default:
                                    // Natures other than the two above are routed by AuditSection.
                                    // Any value other than the two listed cases adds nothing for
                                    // that row.
                                    switch (dt.Rows[i1]["AuditSection"].ToString())
                                    {
                                        // This audit section uses the same rows 121-124 and the
                                        // same receipt split as Specified Business, so both kinds
                                        // end up combined in those cells.
                                        case "Business not u/s 44AD":
                                            sprPLAccount_Sheet1.Cells[121, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                            sprPLAccount_Sheet1.Cells[122, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                            sprPLAccount_Sheet1.Cells[123, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossProfit"].ToString());
                                            sprPLAccount_Sheet1.Cells[124, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value) + Conversion.Val(dt.Rows[i1]["Expences"].ToString());
                                            break;
                                        // The profession audit section uses rows 128-131, with the
                                        // same account-payee and remaining-receipt split.
                                        case "Profession not u/s 44ADA":
                                            sprPLAccount_Sheet1.Cells[128, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                            sprPLAccount_Sheet1.Cells[129, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i1]["GrossReceiptsacPayee"].ToString());
                                            sprPLAccount_Sheet1.Cells[130, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) + Conversion.Val(dt.Rows[i1]["GrossProfit"].ToString());
                                            sprPLAccount_Sheet1.Cells[131, 6].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[131, 6].Value) + Conversion.Val(dt.Rows[i1]["Expences"].ToString());
                                            break;
                                    }
                                    break;
                            }
                            break;
                    }
                }
                // Counts FinPLIndOrHUF rows for the assessee and financial year. This decides
                // whether the aggregate stage runs at all.
                TPITRMod1.strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "'";
                // With no stored P&L rows, only the business-loop totals stay in rows 104-137. The
                // other sheet cells and the detail tables are left as they were before this call.
                if (Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()) <= 0)
                {
                    // The handlers are called directly with null sender and event arguments, in
                    // the order manufacturing, trading, P&L. The normal exit uses the same order.
                    sprManu_Ac_Ind_Change(null,null);
                    sprTrading_Change(null, null);
                    sprPLAccount_Change(null, null);
                    return;
                }

                // SUM without GROUP BY folds all of the assessee's businesses for the year into
                // one row. A column whose values are all NULL comes back as DBNull. Its ToString()
                // is empty, so Conversion.Val reads it as 0.
                TPITRMod1.strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties," +
                                   " SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome," +
                                   " SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest," +
                                   " SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome," +
                                   " SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished," +
                                   " SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases," +
                                   " SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase," +
                                   " SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption," +
                                   " SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages," +
                                   " SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit," +
                                   " SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF," +
                                   " SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit," +
                                   " SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance," +
                                   " SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality," +
                                   " SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid," +
                                   " SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid," +
                                   " SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences," +
                                   " SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences," +
                                   " SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences," +
                                   " SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid," +
                                   " SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee," +
                                   " SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh," +
                                   " SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision," +
                                   " SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax," +
                                   " SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus," +
                                   " SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY," +
                                   " sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid," +
                                   " sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect " +
                                   " ,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe ,sum(PL_44AD_acgr) as PL_44AD_acgr" +
                                   " ,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr " +
                                   " ,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac" +
                                   " ,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome" +
                                   " FROM FinPLIndOrHUF" +
                                   " where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "'";
                // dt is reused for the aggregate row, replacing the joined business rows that the
                // loop has already consumed.
                dt = Connect.GetTable(TPITRMod1.strsql);
                // Guard for the single aggregate row. Every read below uses row 0 only.
                if (dt.Rows.Count > 0)
                {
                    // Manufacturing sheet: opening stocks go to rows 1-2 of column 6.
                    sprManuAc_Sheet1.Cells[1, 6].Value = Conversion.Val(dt.Rows[0]["OpeningStockRawMaterial"].ToString().ToString());
                    sprManuAc_Sheet1.Cells[2, 6].Value = Conversion.Val(dt.Rows[0]["OpeningStockWork"].ToString());

                    // Direct and factory costs fill rows 4-17. Rows 3, 6, 10 and 11 are not
                    // written here.
                    sprManuAc_Sheet1.Cells[4, 6].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                    sprManuAc_Sheet1.Cells[5, 6].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                    sprManuAc_Sheet1.Cells[7, 6].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                    sprManuAc_Sheet1.Cells[8, 6].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                    sprManuAc_Sheet1.Cells[9, 6].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());
                    sprManuAc_Sheet1.Cells[12, 6].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                    sprManuAc_Sheet1.Cells[13, 6].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                    sprManuAc_Sheet1.Cells[14, 6].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                    sprManuAc_Sheet1.Cells[15, 6].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                    sprManuAc_Sheet1.Cells[16, 6].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                    sprManuAc_Sheet1.Cells[17, 6].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());

                    // Closing raw-material and work-in-progress stock go to rows 21-22.
                    sprManuAc_Sheet1.Cells[21, 6].Value = Conversion.Val(dt.Rows[0]["ClosingStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[22, 6].Value = Conversion.Val(dt.Rows[0]["ClosingStockWork"].ToString());

                    // Trading sheet receipts go to rows 2-4. Each value passes through
                    // Conversion.Val, so non-numeric or null text becomes 0.
                    sprTrading_Sheet1.Cells[2, 6].Value = Conversion.Val(dt.Rows[0]["Salesofgoods"].ToString());
                    sprTrading_Sheet1.Cells[3, 6].Value = Conversion.Val(dt.Rows[0]["Salesofservices"].ToString());
                    sprTrading_Sheet1.Cells[4, 6].Value = Conversion.Val(dt.Rows[0]["Otheroperating"].ToString());
                    // The detail table is emptied on every call before it may be refilled. When
                    // Otheroperating is zero, it stays empty.
                    dtPL_TR_OOR.Clear();
                    // The breakdown is fetched only when the summed amount is nonzero as a number.
                    // This differs from the text-emptiness tests used further down.
                    if (Conversion.Val(dt.Rows[0]["Otheroperating"].ToString()) != 0)
                    {
                        // Detail lines are limited to business names that also appear in
                        // FinPLIndOrHUF for the same assessee and year, so the breakdown covers
                        // the same businesses as the sum.
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + strFYSql + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "')";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            // One detail row is built per FinAmountDetails row, with no merging of
                            // duplicate descriptions.
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_TR_OOR.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The Description column takes the Tag of a P&L sheet label cell,
                                // and Col1 and Col2 carry the stored description text and its
                                // numeric amount. Every row is marked ITR-3.
                                dr["Description"] = sprPLAccount_Sheet1.Cells[4, 5].Tag;
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_OOR.Rows.Add(dr);
                            }
                        }
                    }

                    // The remaining trading entries follow: professional receipts in row 6, then
                    // duties and GST on sales in rows 8-15.
                    sprTrading_Sheet1.Cells[6, 6].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());
                    sprTrading_Sheet1.Cells[8, 6].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuties"].ToString());
                    sprTrading_Sheet1.Cells[9, 6].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                    sprTrading_Sheet1.Cells[10, 6].Value = Conversion.Val(dt.Rows[0]["VAT"].ToString());
                    sprTrading_Sheet1.Cells[11, 6].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                    sprTrading_Sheet1.Cells[12, 6].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                    sprTrading_Sheet1.Cells[13, 6].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                    sprTrading_Sheet1.Cells[14, 6].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                    sprTrading_Sheet1.Cells[15, 6].Value = Conversion.Val(dt.Rows[0]["AnyOtherDuty"].ToString());

                    // Closing finished stock goes to row 18, and opening finished stock and
                    // purchases to rows 20-21.
                    sprTrading_Sheet1.Cells[18, 6].Value = Conversion.Val(dt.Rows[0]["ClosingStockFinished"].ToString());

                    sprTrading_Sheet1.Cells[20, 6].Value = Conversion.Val(dt.Rows[0]["OpeningStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[21, 6].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());

                    // Carriage inward, power and other direct trading expenses go to rows 23-25.
                    sprTrading_Sheet1.Cells[23, 6].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                    sprTrading_Sheet1.Cells[24, 6].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                    sprTrading_Sheet1.Cells[25, 6].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                    // Same clear-then-refill pattern as above, for the other-direct-expenses
                    // breakdown. It is refilled only when tra_otherExpe is nonzero.
                    dtPL_TR_ODE.Clear();
                    if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + strFYSql + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "')";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_TR_ODE.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The Description for these rows comes from the Tag of P&L cell
                                // (25, 5).
                                dr["Description"] = sprPLAccount_Sheet1.Cells[25, 5].Tag;
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_ODE.Rows.Add(dr);
                            }
                        }
                    }

                    // Duties and taxes on purchases go to rows 28-38.
                    sprTrading_Sheet1.Cells[28, 6].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                    sprTrading_Sheet1.Cells[29, 6].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                    sprTrading_Sheet1.Cells[30, 6].Value = Conversion.Val(dt.Rows[0]["SpecialAdditionalDuty"].ToString());
                    sprTrading_Sheet1.Cells[31, 6].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[32, 6].Value = Conversion.Val(dt.Rows[0]["ServiceTaxOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[33, 6].Value = Conversion.Val(dt.Rows[0]["VATOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[34, 6].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[35, 6].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[36, 6].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[37, 6].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[38, 6].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxPaid"].ToString());

                    // Intraday turnover and income go to rows 42 and 43.
                    sprTrading_Sheet1.Cells[42, 6].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                    sprTrading_Sheet1.Cells[43, 6].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());

                    // P&L cells are set through Text with Val(...).ToString(), so a null or
                    // non-numeric sum is shown as "0" and not as an empty string.
                    sprPLAccount_Sheet1.Cells[2, 6].Text = Conversion.Val(dt.Rows[0]["Rent"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[3, 6].Text = Conversion.Val(dt.Rows[0]["CommissionOthIncome"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[4, 6].Text = Conversion.Val(dt.Rows[0]["Dividend"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[5, 6].Text = Conversion.Val(dt.Rows[0]["Interest"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[6, 6].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[7, 6].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOnInvest"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[8, 6].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[9, 6].Text = Conversion.Val(dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[10, 6].Text = Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[11, 6].Text = Conversion.Val(dt.Rows[0]["AgricultureIncome"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[12, 6].Text = Conversion.Val(dt.Rows[0]["AnyOtherIncome"].ToString()).ToString();
                    // The any-other-income breakdown is cleared first. Its refill test checks the
                    // summed value as text, not as a number.
                    dtPL_AOI.Clear();
                    // Any non-empty text passes this test, "0" included, so the detail query also
                    // runs when the sum is zero. Only a DBNull sum, which gives an empty string,
                    // skips it.
                    if (Strings.StrComp(dt.Rows[0]["AnyOtherIncome"].ToString(), "", Microsoft.VisualBasic.CompareMethod.Binary) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + strFYSql + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "')";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_AOI.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The Description for these rows comes from the Tag of P&L cell
                                // (82, 5).
                                dr["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_AOI.Rows.Add(dr);
                            }
                        }
                    }

                    // Operating expenses go to rows 15-20 and employee costs to rows 22-31.
                    sprPLAccount_Sheet1.Cells[15, 6].Text = Conversion.Val(dt.Rows[0]["Freight"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[16, 6].Text = Conversion.Val(dt.Rows[0]["Consumption"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[17, 6].Text = Conversion.Val(dt.Rows[0]["PowerAndFuel"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[18, 6].Text = Conversion.Val(dt.Rows[0]["Rents"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[19, 6].Text = Conversion.Val(dt.Rows[0]["RepairsToBuilding"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[20, 6].Text = Conversion.Val(dt.Rows[0]["RepairsToMachinery"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[22, 6].Text = Conversion.Val(dt.Rows[0]["SalaryAndWages"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[23, 6].Text = Conversion.Val(dt.Rows[0]["Bonus"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[24, 6].Text = Conversion.Val(dt.Rows[0]["Reimbursement"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[25, 6].Text = Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[26, 6].Text = Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[27, 6].Text = Conversion.Val(dt.Rows[0]["ContributionToSuperAnnuation"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[28, 6].Text = Conversion.Val(dt.Rows[0]["ContributionToRecgPF"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[29, 6].Text = Conversion.Val(dt.Rows[0]["ContributionToGradutyFund"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[30, 6].Text = Conversion.Val(dt.Rows[0]["ContributionToOtherFund"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[31, 6].Text = Conversion.Val(dt.Rows[0]["AnyOtherBenefit"].ToString()).ToString();

                    // Row 34 receives the raw summed text without Conversion.Val, so a DBNull sum
                    // leaves it empty instead of "0".
                    sprPLAccount_Sheet1.Cells[34, 6].Text = dt.Rows[0]["AmountIfYes"].ToString();
                    // Row 33 shows "Yes" only when that amount is positive. Zero, negative or
                    // empty amounts give "No".
                    if (Conversion.Val(dt.Rows[0]["AmountIfYes"].ToString()) > 0)
                    {
                        sprPLAccount_Sheet1.Cells[33, 6].Text = "Yes";
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[33, 6].Text = "No";
                    }

                    // Insurance goes to rows 36-39 and promotional expenses to rows 41-46.
                    sprPLAccount_Sheet1.Cells[36, 6].Text = Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[37, 6].Text = Conversion.Val(dt.Rows[0]["LIP"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[38, 6].Text = Conversion.Val(dt.Rows[0]["KeyMansInsurance"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[39, 6].Text = Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[41, 6].Text = Conversion.Val(dt.Rows[0]["WorkExpences"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[42, 6].Text = Conversion.Val(dt.Rows[0]["Entertainment"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[43, 6].Text = Conversion.Val(dt.Rows[0]["Hospitality"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[44, 6].Text = Conversion.Val(dt.Rows[0]["Conference"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[45, 6].Text = Conversion.Val(dt.Rows[0]["SalesAndPromotion"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[46, 6].Text = Conversion.Val(dt.Rows[0]["Advertisement"].ToString()).ToString();

                    // Commission goes to rows 48-49, royalty to rows 52-53 and professional fees
                    // to rows 56-57.
                    sprPLAccount_Sheet1.Cells[48, 6].Text = Conversion.Val(dt.Rows[0]["CommissionPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[49, 6].Text = Conversion.Val(dt.Rows[0]["CommissionOthers"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[52, 6].Text = Conversion.Val(dt.Rows[0]["RoyaltyPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[53, 6].Text = Conversion.Val(dt.Rows[0]["RoyaltyWork"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[56, 6].Text = Conversion.Val(dt.Rows[0]["ProfesionalPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[57, 6].Text = Conversion.Val(dt.Rows[0]["ProfesionalWork"].ToString()).ToString();

                    // Travel, conveyance, telephone, guest house, club and festival costs go to
                    // rows 59-66. Scholarship, gift and donation go to rows 67-69.
                    sprPLAccount_Sheet1.Cells[59, 6].Text = Conversion.Val(dt.Rows[0]["HotelBoarding"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[60, 6].Text = Conversion.Val(dt.Rows[0]["TravelingExpences"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[61, 6].Text = Conversion.Val(dt.Rows[0]["Foreignexpenses"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[62, 6].Text = Conversion.Val(dt.Rows[0]["ConveyanceExpences"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[63, 6].Text = Conversion.Val(dt.Rows[0]["TelephoneExpences"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[64, 6].Text = Conversion.Val(dt.Rows[0]["GuestHouseExpences"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[65, 6].Text = Conversion.Val(dt.Rows[0]["ClubExpences"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[66, 6].Text = Conversion.Val(dt.Rows[0]["FestivalCelebrationExpences"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[67, 6].Text = Conversion.Val(dt.Rows[0]["ScholarShip"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[68, 6].Text = Conversion.Val(dt.Rows[0]["Gift"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[69, 6].Text = Conversion.Val(dt.Rows[0]["Donation"].ToString()).ToString();

                    // Taxes, duties and GST paid go to rows 71-79, and audit fee to row 81.
                    sprPLAccount_Sheet1.Cells[71, 6].Text = Conversion.Val(dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[72, 6].Text = Conversion.Val(dt.Rows[0]["ServiceTaxPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[73, 6].Text = Conversion.Val(dt.Rows[0]["VATPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[74, 6].Text = Conversion.Val(dt.Rows[0]["CessPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[75, 6].Text = Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[76, 6].Text = Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[77, 6].Text = Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[78, 6].Text = Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[79, 6].Text = Conversion.Val(dt.Rows[0]["AnyOtherRatePaid"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[81, 6].Text = Conversion.Val(dt.Rows[0]["AuditFee"].ToString()).ToString();
                    // The other-expenses breakdown is rebuilt before row 82 is written. Its refill
                    // test is the same non-empty-text check as for any other income.
                    dtPL_OthEx.Clear();
                    if (Strings.StrComp(dt.Rows[0]["OtherExpences"].ToString(), "", Microsoft.VisualBasic.CompareMethod.Binary) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + strFYSql + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "')";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_OthEx.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(dr);
                            }
                        }
                    }
                    // Row 82 is written after its breakdown, as a numeric string of the summed
                    // amount.
                    sprPLAccount_Sheet1.Cells[82, 6].Text = Conversion.Val(dt.Rows[0]["OtherExpences"].ToString()).ToString();
                    // The bad-debts breakdown uses the same clear, text-check and refill pattern.
                    // Its Description comes from the Tag of cell (83, 5).
                    dtPL_BadD.Clear();
                    if (Strings.StrComp(dt.Rows[0]["BadDebts"].ToString(), "", Microsoft.VisualBasic.CompareMethod.Binary) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + strFYSql + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + strFYSql + "')";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_BadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_BadD.Rows.Add(dr);
                            }
                        }
                    }
                    // Total bad debts go to row 83 and the "more than" category to row 84. The
                    // next block reads row 84 back.
                    sprPLAccount_Sheet1.Cells[83, 6].Text = Conversion.Val(dt.Rows[0]["BadDebts"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[84, 6].Text = Conversion.Val(dt.Rows[0]["BaddebtsOthersmorethanRsonelakh"].ToString()).ToString();
                    dtPL_OthBadD.Clear();
                    // The row-84 value just written decides whether the itemised list is loaded
                    // from IT_TablePrint. A zero amount leaves dtPL_OthBadD empty.
                    if (Conversion.Val(sprPLAccount_Sheet1.Cells[84, 6].Value) != 0)
                    {
                        // The itemised rows are stored in IT_TablePrint under the Description key
                        // 'PLBaddbts' for this assessee.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + strFYSql + "' and Description='PLBaddbts'";
                        dt1 = new System.Data.DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            for (intM = 0; intM <= dt1.Rows.Count - 1; intM++)
                            {
                                DataRow dr = dtPL_OthBadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                                // Source columns shift down by one: Col3-Col10 fill Col2-Col9, and
                                // source Col2 moves to Col10. Only Col1 keeps its position.
                                dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                                dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                                dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                                dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                                dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                                dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                                // The Col8 value passes through TPITRMod1.EncodeState before it is
                                // stored. The other columns are copied as plain strings.
                                dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                                dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                                dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                                dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthBadD.Rows.Add(dr);
                            }
                        }
                    }

                    // The "less than" bad debts go to row 85, then provisions to rows 87-88,
                    // interest to rows 91-92 and depreciation to row 94.
                    sprPLAccount_Sheet1.Cells[85, 6].Text = Conversion.Val(dt.Rows[0]["BaddebtsOtherslessthanRsonelakh"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[87, 6].Text = Conversion.Val(dt.Rows[0]["ProvisionForBadDebts"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[88, 6].Text = Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[91, 6].Text = Conversion.Val(dt.Rows[0]["InterestAmount"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[92, 6].Text = Conversion.Val(dt.Rows[0]["InterestOthers"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[94, 6].Text = Conversion.Val(dt.Rows[0]["DepreciationAmount"].ToString()).ToString();

                    // Tax provisions go to rows 96-97, balance brought forward to row 99 and
                    // transfer to reserves to row 101.
                    sprPLAccount_Sheet1.Cells[96, 6].Text = Conversion.Val(dt.Rows[0]["ProvisionForCurrentTax"].ToString()).ToString();
                    sprPLAccount_Sheet1.Cells[97, 6].Text = Conversion.Val(dt.Rows[0]["ProfitForDeferredTax"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[99, 6].Text = Conversion.Val(dt.Rows[0]["BalanceBFFromPreviousYear"].ToString()).ToString();

                    sprPLAccount_Sheet1.Cells[101, 6].Text = Conversion.Val(dt.Rows[0]["TransferToReserveSurplus"].ToString()).ToString();

                    // Each accumulator keeps its business-loop total and adds the matching
                    // aggregate sum. For example, 300000 from the loop in row 106 plus a
                    // PL_44AD_othgr sum of 50000 is written as "350000".
                    sprPLAccount_Sheet1.Cells[104, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[104, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[105, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[105, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[106, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[106, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString())).ToString();


                    // Rows 109 and 110 add the summed amounts to the larger-of values chosen per
                    // business in the loop.
                    sprPLAccount_Sheet1.Cells[109, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[109, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[110, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[110, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString())).ToString();


                    // The 44ADA rows 113-117 are combined the same way. Row 116 holds only
                    // PL_44ADA_gr, since the loop never adds to it.
                    sprPLAccount_Sheet1.Cells[113, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[113, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[114, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[114, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[115, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[115, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[116, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[116, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[117, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[117, 6].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString())).ToString();


                    // Rows 121-124 add the summed account-payee receipts, other receipts, gross
                    // profit and expenses to the loop totals.
                    sprPLAccount_Sheet1.Cells[121, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[121, 6].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[122, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[122, 6].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[123, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[123, 6].Value) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[124, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[124, 6].Value) + Conversion.Val(dt.Rows[0]["ExpencesPY"].ToString())).ToString();

                    // The profession rows 128-131 combine the loop totals with the summed
                    // profession columns.
                    sprPLAccount_Sheet1.Cells[128, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[128, 6].Value) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[129, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[129, 6].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[130, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[130, 6].Value) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[131, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[131, 6].Value) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString())).ToString();

                    // The speculation rows 135-137 combine the loop totals with the summed
                    // speculation columns.
                    sprPLAccount_Sheet1.Cells[135, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[135, 6].Value) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[136, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[136, 6].Value) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString())).ToString();
                    sprPLAccount_Sheet1.Cells[137, 6].Text = (Conversion.Val(sprPLAccount_Sheet1.Cells[137, 6].Value) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString())).ToString();

                    // The sheet handlers run last, after every cell and detail table is filled.
                    // They are called in the same manufacturing, trading, P&L order as the early
                    // exit.
                    sprManu_Ac_Ind_Change(null,null);
                    sprTrading_Change(null, null);
                    sprPLAccount_Change(null, null);
                }
            }
        }
    }
}
