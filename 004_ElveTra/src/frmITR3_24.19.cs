/*
 * Builds the profit and loss schedule of an ITR-3 return for one assessee on FarPoint Spread
 * sheets of the frmITR3_24 form. FillSchedulePL first zeroes a block of sprPLAccount cells, then
 * walks BookAccountDetails rows joined to BusinessProfessionDetails for the current AY and adds
 * their amounts into those cells according to each row's Business, BusOrProfNature and
 * AuditSection text. It then checks FinPLIndOrHUF for the current FY; if rows exist it loads their
 * column sums into sprManuAc, sprTrading and sprPLAccount, adds the sums onto the cells
 * accumulated earlier, and refills six detail DataTables from FinAmountDetails and IT_TablePrint.
 * Both branches end by calling the three sheets' change handlers, and every query is built in the
 * shared TPITRMod1.strsql field before it runs.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;

namespace ElveTra
{
    /// <summary>
    /// frmITR3_24
    /// </summary>
    public partial class frmITR3_24 : Form
    {
        /// <summary>
        /// FillSchedulePL
        /// </summary>
        private void FillSchedulePL()
        {
            // F is the amount column, index 6, used for every cell this method writes on all three
            // sheets; the Tag values copied into the detail tables are read from column 5 instead.
            // Changing F moves every written figure at once.
            var F = Conversions.ToShort("6");
            // Rows 104 to 137 of column 6 are accumulators: the loop below adds into them with
            // Val(current) + amount, so they must start at zero or the figures from an earlier
            // call would be counted twice. Rows 108, 112, 118, 119 and 125 to 127 are not touched
            // here.
            sprPLAccount_Sheet1.Cells[104, F].Value = 0;
            sprPLAccount_Sheet1.Cells[105, F].Value = 0;
            sprPLAccount_Sheet1.Cells[106, F].Value = 0;
            sprPLAccount_Sheet1.Cells[107, F].Value = 0;
            sprPLAccount_Sheet1.Cells[109, F].Value = 0;
            sprPLAccount_Sheet1.Cells[110, F].Value = 0;
            sprPLAccount_Sheet1.Cells[111, F].Value = 0;
            sprPLAccount_Sheet1.Cells[113, F].Value = 0;
            sprPLAccount_Sheet1.Cells[114, F].Value = 0;
            sprPLAccount_Sheet1.Cells[115, F].Value = 0;
            sprPLAccount_Sheet1.Cells[116, F].Value = 0;
            sprPLAccount_Sheet1.Cells[117, F].Value = 0;
            sprPLAccount_Sheet1.Cells[120, F].Value = 0;
            sprPLAccount_Sheet1.Cells[121, F].Value = 0;
            sprPLAccount_Sheet1.Cells[122, F].Value = 0;
            sprPLAccount_Sheet1.Cells[123, F].Value = 0;
            sprPLAccount_Sheet1.Cells[124, F].Value = 0;
            sprPLAccount_Sheet1.Cells[128, F].Value = 0;
            sprPLAccount_Sheet1.Cells[129, F].Value = 0;
            sprPLAccount_Sheet1.Cells[130, F].Value = 0;
            sprPLAccount_Sheet1.Cells[131, F].Value = 0;
            sprPLAccount_Sheet1.Cells[135, F].Value = 0;
            sprPLAccount_Sheet1.Cells[136, F].Value = 0;
            sprPLAccount_Sheet1.Cells[137, F].Value = 0;
            // One result row per business entry of the assessee: the join pairs
            // BusinessProfessionDetails.SrNo with BookAccountDetails.BussSrNo within the same AY,
            // and the AY filter uses TPITRMod1.strAY while the FinPLIndOrHUF queries further down
            // filter on TPITRMod1.strFY.
            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " ";
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // The upper bound is Rows.Count - 1, so an empty result gives -1 and the loop body
            // never runs, leaving the zeroed cells as they are. Conversions.ToShort throws an
            // OverflowException if the count minus one exceeds the range of a short.
            var loopTo = Conversions.ToShort(dt.Rows.Count - 1);
            for (short i = 0; i <= loopTo; i++)
            {
                // The Business text is upper-cased before matching, so "44ad details" and "44AD
                // Details" both reach the same case; the nested switches below on BusOrProfNature
                // and AuditSection compare the raw text and are case-sensitive.
                var strTT = Strings.UCase(dt.Rows[i]["Business"].ToString());
                switch (strTT ?? "")
                {
                    // Each row of this kind adds into rows 104, 105, 106, 109 and 110; several
                    // rows with the same Business text are summed, not overwritten.
                    case "44AD DETAILS":
                        {
                            // Every amount passes through ToString and Conversion.Val, so a DBNull
                            // column becomes "" and counts as 0, and text with leading digits is
                            // read up to the first character that is not part of a number.
                            sprPLAccount_Sheet1.Cells[104, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[104, F].Value) + Conversion.Val(dt.Rows[i]["AccountGTO"].ToString());
                            sprPLAccount_Sheet1.Cells[105, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[105, F].Value) + Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());

                            // Bookkeeping For Income U/s 44AD
                            if (Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()))
                                sprPLAccount_Sheet1.Cells[106, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());
                            else
                                sprPLAccount_Sheet1.Cells[106, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, F].Value) + Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());
                            // Row 109 receives the larger of Account6per and GTO6PerAbove; on a
                            // tie the else branch adds GTO6PerAbove, which is the same amount.
                            // Example: Account6per 30000 and GTO6PerAbove 24000 add 30000.
                            if (Conversion.Val(dt.Rows[i]["Account6per"].ToString()) > Conversion.Val(dt.Rows[i]["GTO6PerAbove"].ToString()))
                                sprPLAccount_Sheet1.Cells[109, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, F].Value) + Conversion.Val(dt.Rows[i]["Account6per"].ToString());
                            else
                                sprPLAccount_Sheet1.Cells[109, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, F].Value) + Conversion.Val(dt.Rows[i]["GTO6PerAbove"].ToString());
                            // Row 110 works like row 109, taking the larger of DeemedProfit and
                            // GTO8PerAbove. Example: DeemedProfit 40000 and GTO8PerAbove 48000 add
                            // 48000, because the first test fails.
                            if (Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i]["GTO8PerAbove"].ToString()))
                                sprPLAccount_Sheet1.Cells[110, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, F].Value) + Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString());
                            else
                                sprPLAccount_Sheet1.Cells[110, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, F].Value) + Conversion.Val(dt.Rows[i]["GTO8PerAbove"].ToString());
                            // The branch above feeding row 106 takes the larger of TotalTurnOver
                            // and GrossReceipts and subtracts AccountGTO and the cash receipt, so
                            // row 106 holds what is left after rows 104 and 105. Example:
                            // TotalTurnOver 500000, GrossReceipts 600000, AccountGTO 200000,
                            // CashRecp44AD 50000 adds 600000 - 200000 - 50000 = 350000.
                            break;
                        }

                    // Mirrors the 44AD case on rows 113, 114, 115 and 117, using CashRecp44ADA for
                    // the cash part; row 116 gets nothing from this loop and only receives the
                    // FinPLIndOrHUF sum later.
                    case "44ADA DETAILS":
                        {
                            // Row 113 adds AccountGTO and row 114 adds CashRecp44ADA; the branch
                            // that follows puts the larger of TotalTurnOver and GrossReceipts,
                            // less both of these, into row 115. Example: GrossReceipts 400000
                            // above TotalTurnOver 350000, AccountGTO 150000 and cash 20000 add
                            // 230000.
                            sprPLAccount_Sheet1.Cells[113, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[113, F].Value) + Conversion.Val(dt.Rows[i]["AccountGTO"].ToString());
                            sprPLAccount_Sheet1.Cells[114, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, F].Value) + Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());

                            // Bookkeeping For Income U/s 44ADA
                            if (Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()))
                                sprPLAccount_Sheet1.Cells[115, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());
                            else
                                sprPLAccount_Sheet1.Cells[115, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, F].Value) + Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());
                            // Row 117 receives the larger of DeemedProfit and NetProfit44AD; when
                            // they are equal the else branch adds NetProfit44AD.
                            if (Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i]["NetProfit44AD"].ToString()))
                                sprPLAccount_Sheet1.Cells[117, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, F].Value) + Conversion.Val(dt.Rows[i]["Deemedprofit"].ToString());
                            else
                                sprPLAccount_Sheet1.Cells[117, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, F].Value) + Conversion.Val(dt.Rows[i]["NetProfit44AD"].ToString());
                            // The column name in the DeemedProfit branch is spelled with a
                            // lower-case p; DataRow lookups by name fall back to a
                            // case-insensitive match when only one column fits.
                            break;
                        }

                    // Rows of this kind are matched and skipped, so they add nothing to any cell.
                    case "44AE DETAILS":
                        {
                            break;
                        }

                    // Any Business text other than the three above is routed by BusOrProfNature
                    // first and, when that does not match either, by AuditSection.
                    default:
                        {
                            // BusOrProfNature is compared exactly as stored, without the
                            // upper-casing used for Business.
                            string strBusOrProf = dt.Rows[i]["BusOrProfNature"].ToString();
                            switch (strBusOrProf ?? "")
                            {
                                // Gross receipts, gross profit and expenses are summed into rows
                                // 135, 136 and 137 in that order.
                                case "Speculation Business":
                                    {
                                        sprPLAccount_Sheet1.Cells[135, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString());
                                        sprPLAccount_Sheet1.Cells[136, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, F].Value) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                                        sprPLAccount_Sheet1.Cells[137, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[137, F].Value) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                                        break;
                                    }

                                // Rows 121 to 124 take the account-payee receipts, the rest of the
                                // receipts, gross profit and expenses. The same four rows are
                                // filled by the "Business not u/s 44AD" audit case below.
                                case "Specified Business":
                                    {
                                        sprPLAccount_Sheet1.Cells[121, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                        // The remainder is GrossReceipts minus
                                        // GrossReceiptsacPayee. Example: GrossReceipts 300000 with
                                        // 120000 received by account-payee adds 120000 to row 121
                                        // and 180000 to row 122.
                                        sprPLAccount_Sheet1.Cells[122, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                        sprPLAccount_Sheet1.Cells[123, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, F].Value) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                                        sprPLAccount_Sheet1.Cells[124, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, F].Value) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                                        break;
                                    }

                                default:
                                    {
                                        // Reached only when BusOrProfNature matched neither case
                                        // above; an AuditSection matching neither case below adds
                                        // nothing for that row.
                                        var strAuditSec = dt.Rows[i]["AuditSection"].ToString();
                                        switch (strAuditSec ?? "")
                                        {
                                            // Fills the same four rows, 121 to 124, with the same
                                            // split of receipts as the "Specified Business" case.
                                            case "Business not u/s 44AD":
                                                {
                                                    sprPLAccount_Sheet1.Cells[121, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                                    sprPLAccount_Sheet1.Cells[122, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                                    sprPLAccount_Sheet1.Cells[123, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, F].Value) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                                                    sprPLAccount_Sheet1.Cells[124, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, F].Value) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                                                    break;
                                                }

                                            // Uses the split of the business cases on rows 128 to
                                            // 131: account-payee receipts, other receipts, gross
                                            // profit and expenses.
                                            case "Profession not u/s 44ADA":
                                                {
                                                    sprPLAccount_Sheet1.Cells[128, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                                    sprPLAccount_Sheet1.Cells[129, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, F].Value) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                                                    sprPLAccount_Sheet1.Cells[130, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[130, F].Value) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                                                    sprPLAccount_Sheet1.Cells[131, F].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[131, F].Value) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                                                    break;
                                                }
                                        }

                                        // This ends the AuditSection fallback; the outer break
                                        // below ends the default case of the Business switch.
                                        break;
                                    }
                            }

                            break;
                        }
                }
            }
            // A count query decides which branch runs; the text it returns is parsed with Val,
            // rounded and narrowed to a short before being compared with zero.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            // Zero rows means no FinPLIndOrHUF figures exist for this assessee and FY, so only the
            // values accumulated by the loop stand, and rows 2 to 101 of sprPLAccount as well as
            // the sprManuAc and sprTrading cells keep whatever they held.
            if (Conversions.ToShort(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()))) <= 0)
            {
                // The three change handlers are called directly with null sender and null
                // arguments, so they must not rely on either parameter; they run here on the
                // accumulated values alone.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
            }
            else
            {
                // All numeric columns are summed over every FinPLIndOrHUF row of the assessee and
                // FY, so several business entries merge into one row of totals. An aggregate query
                // without GROUP BY returns exactly one row, with nulls for columns that hold only
                // nulls.
                TPITRMod1.strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr ,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr ,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
                // dt is reused here; the BookAccountDetails rows are no longer needed because
                // their amounts already sit in rows 104 to 137.
                dt = Connect.GetTable(TPITRMod1.strsql);
                // With the aggregate query above this test passes whenever the query succeeds, so
                // the else branch does not leave the sheets unrefreshed.
                if (dt.Rows.Count > 0)
                {
                    // sprManuAc cells are overwritten, not added to, so anything typed into them
                    // earlier is replaced by the database sums; a null sum reaches the cell as 0
                    // through Val.
                    sprManuAc_Sheet1.Cells[1, F].Value = Conversion.Val(dt.Rows[0]["OpeningStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[2, F].Value = Conversion.Val(dt.Rows[0]["OpeningStockWork"].ToString());
                    sprManuAc_Sheet1.Cells[4, F].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                    sprManuAc_Sheet1.Cells[5, F].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                    sprManuAc_Sheet1.Cells[7, F].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                    sprManuAc_Sheet1.Cells[8, F].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                    sprManuAc_Sheet1.Cells[9, F].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());
                    sprManuAc_Sheet1.Cells[12, F].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                    sprManuAc_Sheet1.Cells[13, F].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                    sprManuAc_Sheet1.Cells[14, F].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                    sprManuAc_Sheet1.Cells[15, F].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                    sprManuAc_Sheet1.Cells[16, F].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                    sprManuAc_Sheet1.Cells[17, F].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());
                    sprManuAc_Sheet1.Cells[21, F].Value = Conversion.Val(dt.Rows[0]["ClosingStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[22, F].Value = Conversion.Val(dt.Rows[0]["ClosingStockWork"].ToString());
                    // sprTrading rows 2, 3 and 4 take the sales of goods, sales of services and
                    // other operating revenue sums, again replacing earlier values.
                    sprTrading_Sheet1.Cells[2, F].Value = Conversion.Val(dt.Rows[0]["Salesofgoods"].ToString());
                    sprTrading_Sheet1.Cells[3, F].Value = Conversion.Val(dt.Rows[0]["Salesofservices"].ToString());
                    sprTrading_Sheet1.Cells[4, F].Value = Conversion.Val(dt.Rows[0]["Otheroperating"].ToString());
                    // The detail table is emptied before it is refilled, so repeated calls do not
                    // stack duplicate rows; it stays empty when the sum below is zero or no detail
                    // rows are found.
                    dtPL_TR_OOR.Clear();
                    // The itemised lines are fetched only when the summed amount is not zero; a
                    // negative sum also passes this test.
                    if (Conversion.Val(dt.Rows[0]["Otheroperating"].ToString()) != 0d)
                    {
                        // FinAmountDetails rows are chosen by the Header text and limited to
                        // business names that have a FinPLIndOrHUF row for this assessee and FY;
                        // the results go into the form-level dt1.
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            var loopTo1 = Conversions.ToShort(dt1.Rows.Count - 1);
                            // intM is a field of the form, not a local, so this loop and the five
                            // that follow share and overwrite it, as they do dt1.
                            for (intM = 0; intM <= loopTo1; intM++)
                            {
                                // Every detail row carries the assessee number, the AY, a
                                // Description taken from the Tag of a sprPLAccount cell in column
                                // 5, the item text in Col1, the parsed amount in Col2 and the
                                // fixed ITRType "ITR-3".
                                var r = dtPL_TR_OOR.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[4, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                r["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                r["ITRType"] = "ITR-3";
                                dtPL_TR_OOR.Rows.Add(r);
                            }
                        }
                    }

                    // The remaining sprTrading cells, rows 6 to 15, are filled one for one from
                    // the sums, replacing earlier values.
                    sprTrading_Sheet1.Cells[6, F].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());
                    sprTrading_Sheet1.Cells[8, F].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuties"].ToString());
                    sprTrading_Sheet1.Cells[9, F].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                    sprTrading_Sheet1.Cells[10, F].Value = Conversion.Val(dt.Rows[0]["VAT"].ToString());
                    sprTrading_Sheet1.Cells[11, F].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                    sprTrading_Sheet1.Cells[12, F].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                    sprTrading_Sheet1.Cells[13, F].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                    sprTrading_Sheet1.Cells[14, F].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                    sprTrading_Sheet1.Cells[15, F].Value = Conversion.Val(dt.Rows[0]["AnyOtherDuty"].ToString());
                    // Row 18 takes the closing stock of finished goods, and rows 20 to 25 the
                    // opening stock, purchases and the direct expense sums.
                    sprTrading_Sheet1.Cells[18, F].Value = Conversion.Val(dt.Rows[0]["ClosingStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[20, F].Value = Conversion.Val(dt.Rows[0]["OpeningStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[21, F].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());
                    sprTrading_Sheet1.Cells[23, F].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                    sprTrading_Sheet1.Cells[24, F].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                    sprTrading_Sheet1.Cells[25, F].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                    // Same clear-and-refill pattern as dtPL_TR_OOR, keyed on the tra_otherExpe sum
                    // and the 'Other direct expenses-Trading' header.
                    dtPL_TR_ODE.Clear();
                    if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0d)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            var loopTo2 = Conversions.ToShort(dt1.Rows.Count - 1);
                            // Each FinAmountDetails row becomes one dtPL_TR_ODE row, with its
                            // Discription text in Col1 and its Amount parsed by Val into Col2.
                            for (intM = 0; intM <= loopTo2; intM++)
                            {
                                var r = dtPL_TR_ODE.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[25, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                r["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                r["ITRType"] = "ITR-3";
                                dtPL_TR_ODE.Rows.Add(r);
                            }
                        }
                    }

                    // Rows 28 to 38 take the duties and taxes on purchases, rows 42 and 43 the
                    // intra-day turnover and income.
                    sprTrading_Sheet1.Cells[28, F].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                    sprTrading_Sheet1.Cells[29, F].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                    sprTrading_Sheet1.Cells[30, F].Value = Conversion.Val(dt.Rows[0]["SpecialAdditionalDuty"].ToString());
                    sprTrading_Sheet1.Cells[31, F].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[32, F].Value = Conversion.Val(dt.Rows[0]["ServiceTaxOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[33, F].Value = Conversion.Val(dt.Rows[0]["VATOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[34, F].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[35, F].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[36, F].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[37, F].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[38, F].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxPaid"].ToString());
                    sprTrading_Sheet1.Cells[42, F].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                    sprTrading_Sheet1.Cells[43, F].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());
                    // From here the sprPLAccount cells are written through Text with the number
                    // turned back into a string, while the sheets above were set through Value; a
                    // null sum therefore shows as "0".
                    sprPLAccount_Sheet1.Cells[2, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Rent"].ToString()));
                    sprPLAccount_Sheet1.Cells[3, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionOthIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[4, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Dividend"].ToString()));
                    sprPLAccount_Sheet1.Cells[5, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Interest"].ToString()));
                    sprPLAccount_Sheet1.Cells[6, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString()));
                    sprPLAccount_Sheet1.Cells[7, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOnInvest"].ToString()));
                    sprPLAccount_Sheet1.Cells[8, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString()));
                    sprPLAccount_Sheet1.Cells[9, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[10, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()));
                    sprPLAccount_Sheet1.Cells[11, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AgricultureIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[12, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherIncome"].ToString()));
                    // Cleared and refilled like the trading detail tables, but the test below is
                    // on the text of the sum rather than its value.
                    dtPL_AOI.Clear();
                    // A sum of zero still has the text "0" and passes this test; only a null sum,
                    // whose text is empty, skips the detail query.
                    if (Conversions.ToString(dt.Rows[0]["AnyOtherIncome"].ToString()) != "")
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            var loopTo3 = Conversions.ToShort(dt1.Rows.Count - 1);
                            for (intM = 0; intM <= loopTo3; intM++)
                            {
                                // The rows take their Description from the Tag of row 82, column
                                // 5, the same cell that dtPL_OthEx uses further down.
                                var r = dtPL_AOI.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                r["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                r["ITRType"] = "ITR-3";
                                dtPL_AOI.Rows.Add(r);
                            }
                        }
                    }

                    // Rows 15 to 31 take the expense and employee-benefit sums one to one; rows 14
                    // and 21 are skipped.
                    sprPLAccount_Sheet1.Cells[15, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Freight"].ToString()));
                    sprPLAccount_Sheet1.Cells[16, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Consumption"].ToString()));
                    sprPLAccount_Sheet1.Cells[17, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["PowerAndFuel"].ToString()));
                    sprPLAccount_Sheet1.Cells[18, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Rents"].ToString()));
                    sprPLAccount_Sheet1.Cells[19, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RepairsToBuilding"].ToString()));
                    sprPLAccount_Sheet1.Cells[20, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RepairsToMachinery"].ToString()));
                    sprPLAccount_Sheet1.Cells[22, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SalaryAndWages"].ToString()));
                    sprPLAccount_Sheet1.Cells[23, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Bonus"].ToString()));
                    sprPLAccount_Sheet1.Cells[24, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Reimbursement"].ToString()));
                    sprPLAccount_Sheet1.Cells[25, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()));
                    sprPLAccount_Sheet1.Cells[26, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()));
                    sprPLAccount_Sheet1.Cells[27, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToSuperAnnuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[28, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToRecgPF"].ToString()));
                    sprPLAccount_Sheet1.Cells[29, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToGradutyFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[30, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToOtherFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[31, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherBenefit"].ToString()));
                    // Row 34 receives the raw text of the AmountIfYes sum, not a Val-parsed
                    // number, so a null sum leaves it empty instead of "0".
                    sprPLAccount_Sheet1.Cells[34, F].Text = dt.Rows[0]["AmountIfYes"].ToString();
                    // Row 33 is derived rather than read: any positive AmountIfYes gives "Yes",
                    // while zero, a negative or a null sum gives "No". Example: AmountIfYes 15000
                    // yields "Yes".
                    if (Conversion.Val(dt.Rows[0]["AmountIfYes"].ToString()) > 0d)
                    {
                        sprPLAccount_Sheet1.Cells[33, F].Text = "Yes";
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[33, F].Text = "No";
                    }

                    // Rows 36 to 81 follow the same one-to-one pattern for insurance, work,
                    // entertainment, commission, royalty, professional, travel, rate and audit fee
                    // sums, skipping the rows in between.
                    sprPLAccount_Sheet1.Cells[36, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[37, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LIP"].ToString()));
                    sprPLAccount_Sheet1.Cells[38, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["KeyMansInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[39, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[41, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["WorkExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[42, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Entertainment"].ToString()));
                    sprPLAccount_Sheet1.Cells[43, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Hospitality"].ToString()));
                    sprPLAccount_Sheet1.Cells[44, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Conference"].ToString()));
                    sprPLAccount_Sheet1.Cells[45, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SalesAndPromotion"].ToString()));
                    sprPLAccount_Sheet1.Cells[46, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Advertisement"].ToString()));
                    sprPLAccount_Sheet1.Cells[48, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[49, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[52, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RoyaltyPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[53, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RoyaltyWork"].ToString()));
                    sprPLAccount_Sheet1.Cells[56, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfesionalPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[57, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfesionalWork"].ToString()));
                    sprPLAccount_Sheet1.Cells[59, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["HotelBoarding"].ToString()));
                    sprPLAccount_Sheet1.Cells[60, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TravelingExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[61, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Foreignexpenses"].ToString()));
                    sprPLAccount_Sheet1.Cells[62, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ConveyanceExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[63, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TelephoneExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[64, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["GuestHouseExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[65, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ClubExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[66, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["FestivalCelebrationExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[67, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ScholarShip"].ToString()));
                    sprPLAccount_Sheet1.Cells[68, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Gift"].ToString()));
                    sprPLAccount_Sheet1.Cells[69, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Donation"].ToString()));
                    sprPLAccount_Sheet1.Cells[71, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[72, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ServiceTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[73, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["VATPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[74, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CessPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[75, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[76, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[77, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[78, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[79, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherRatePaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[81, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AuditFee"].ToString()));
                    // Cleared and refilled like dtPL_AOI, with the same empty-text test on
                    // OtherExpences and the 'Other Expences-PL Account' header.
                    dtPL_OthEx.Clear();
                    if (Conversions.ToString(dt.Rows[0]["OtherExpences"].ToString()) != "")
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            var loopTo4 = Conversions.ToShort(dt1.Rows.Count - 1);
                            for (intM = 0; intM <= loopTo4; intM++)
                            {
                                var r = dtPL_OthEx.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                r["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                r["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(r);
                            }
                        }
                    }

                    // Row 82 gets its total after the itemised lines are loaded; the two steps do
                    // not depend on each other's order.
                    sprPLAccount_Sheet1.Cells[82, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherExpences"].ToString()));
                    // Cleared and refilled from 'Bad debts-PL Account' lines, each tagged with the
                    // Tag of row 83, column 5.
                    dtPL_BadD.Clear();
                    if (Conversions.ToString(dt.Rows[0]["BadDebts"].ToString()) != "")
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            var loopTo5 = Conversions.ToShort(dt1.Rows.Count - 1);
                            for (intM = 0; intM <= loopTo5; intM++)
                            {
                                var r = dtPL_BadD.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                r["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                r["ITRType"] = "ITR-3";
                                dtPL_BadD.Rows.Add(r);
                            }
                        }
                    }

                    // Row 83 takes the total bad debts and row 84 the
                    // BaddebtsOthersmorethanRsonelakh sum; row 84 is read back at once by the test
                    // below.
                    sprPLAccount_Sheet1.Cells[83, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[84, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BaddebtsOthersmorethanRsonelakh"].ToString()));

                    // Unlike the other detail tables, this one is decided by the value now held in
                    // row 84 of column 6, not by a column of dt.
                    dtPL_OthBadD.Clear();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, F].Value)) != 0d)
                    {
                        // These itemised rows come from IT_TablePrint rows whose Description is
                        // 'PLBaddbts', matched on the assessee and on the AY column compared with
                        // TPITRMod1.strFY.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            var loopTo6 = Conversions.ToShort(dt1.Rows.Count - 1);
                            for (intM = 0; intM <= loopTo6; intM++)
                            {
                                // The source columns are shifted while copying: Col1 stays in
                                // Col1, Col3 to Col7 move to Col2 to Col6, Col8 passes through
                                // TPITRMod1.EncodeState into Col7, Col9 and Col10 move to Col8 and
                                // Col9, and Col2 lands in Col10.
                                var r = dtPL_OthBadD.NewRow();
                                r["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                r["AY"] = TPITRMod1.strAY;
                                r["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                                r["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                                r["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                                r["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                                r["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                                r["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                                r["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                                r["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                                r["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                                r["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                                r["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                                r["ITRType"] = "ITR-3";
                                dtPL_OthBadD.Rows.Add(r);
                            }
                        }
                    }

                    // Rows 85 to 101 are filled one to one from the remaining sums, skipping rows
                    // 86, 89, 90, 93, 95, 98 and 100.
                    sprPLAccount_Sheet1.Cells[85, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BaddebtsOtherslessthanRsonelakh"].ToString()));
                    sprPLAccount_Sheet1.Cells[87, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProvisionForBadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[88, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()));
                    sprPLAccount_Sheet1.Cells[91, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["InterestAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[92, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["InterestOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[94, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["DepreciationAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[96, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProvisionForCurrentTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[97, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitForDeferredTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[99, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BalanceBFFromPreviousYear"].ToString()));
                    sprPLAccount_Sheet1.Cells[101, F].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TransferToReserveSurplus"].ToString()));
                    // From row 104 to row 137 each cell ends up holding the value accumulated by
                    // the loop plus the matching FinPLIndOrHUF sum. Example: the loop left 200000
                    // in row 104 and PL_44AD_acgr sums to 50000, so the cell's text becomes
                    // "250000".
                    sprPLAccount_Sheet1.Cells[104, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[105, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[106, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[109, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString()));
                    sprPLAccount_Sheet1.Cells[110, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString()));
                    sprPLAccount_Sheet1.Cells[113, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[113, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[114, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[115, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString()));
                    // Row 116 got nothing from the loop, so it ends up holding just the
                    // PL_44ADA_gr sum.
                    sprPLAccount_Sheet1.Cells[116, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[116, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[117, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[117, F].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString()));
                    // Rows 121 to 124 combine the loop totals from business rows with
                    // GrossReceiptsAcc, GrossReceiptsOth, GrossProfit and ExpencesPY.
                    sprPLAccount_Sheet1.Cells[121, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, F].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString()));
                    sprPLAccount_Sheet1.Cells[122, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, F].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString()));
                    sprPLAccount_Sheet1.Cells[123, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, F].Value)) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString()));
                    sprPLAccount_Sheet1.Cells[124, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, F].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPY"].ToString()));
                    // Rows 128 to 131 add the profession sums, and rows 135 to 137 below the
                    // speculation sums, onto their loop totals in the same way.
                    sprPLAccount_Sheet1.Cells[128, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[128, F].Value)) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString()));
                    sprPLAccount_Sheet1.Cells[129, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[129, F].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[130, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, F].Value)) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[131, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[131, F].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[135, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[135, F].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[136, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[136, F].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString()));
                    sprPLAccount_Sheet1.Cells[137, F].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, F].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString()));
                    // The handlers are called after every cell above has been written, with null
                    // sender and arguments, so they work on the finished figures and not on a
                    // partly filled sheet.
                    sprManu_Ac_Ind_Change(null, null);
                    sprTrading_Change(null, null);
                    sprPLAccount_Change(null, null);
                }
            }
        }
    }
}
