/*
 * Loads one assessee's business figures from the database into three spreadsheet grids: a
 * manufacturing account, a trading account and a profit-and-loss sheet. FillSchedulePL first
 * zeroes the presumptive-income rows of the P&L sheet. It then adds per-business amounts into
 * those rows from BookAccountDetails joined to BusinessProfessionDetails. Next it sums every
 * FinPLIndOrHUF row for the same assessee and FY in one aggregate query, copies the totals into
 * the three grids, adds them onto the accumulated rows and refills six detail tables. All SQL text
 * passes through the shared TPITRMod1.strsql, and the three sheet Change handlers are called on
 * both exit paths.
 */
using System;
using System.Data;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Runs in two stages whose order matters: the book-account loop must finish before the
        /// totals block reads back the cells it filled. Every query reads TPITRMod1.intAssesseeNo
        /// together with strAY or strFY, so those must be set before the call. Each query
        /// overwrites TPITRMod1.strsql, so after the call it holds whichever query ran last.
        /// </summary>
        private void FillSchedulePL()
        {
            // Every amount is written into column 6 of its sheet, while column 5 is only read for
            // its Tag when detail rows are built. Changing this one value moves all figures
            // together.
            short intS = 6;

            // PL -BOOK PROFIT 44ADA
            sprPLAccount_Sheet1.Cells[104, intS].Value = 0;
            // These rows are reset to 0 because both the loop below and the later totals block add
            // to a cell's current value instead of overwriting it. Without the reset, a second
            // call would stack new sums onto the old ones. Row 120 is only reset and is not
            // written again here. Rows 116, 141 and 147 receive amounts only from the
            // FinPLIndOrHUF totals.
            sprPLAccount_Sheet1.Cells[105, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[106, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[107, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[109, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[110, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[111, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[113, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[114, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[115, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[116, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[117, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[120, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[121, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[122, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[123, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[124, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[128, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[129, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[130, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[131, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[135, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[136, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[137, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[141, intS].Value = 0;
            sprPLAccount_Sheet1.Cells[147, intS].Value = 0;

            // BOOK PROFIT 44AD AND 44ADA

            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,";
            // The selected numeric columns are the amounts added into the sheet. Business,
            // AuditSection and BusOrProfNature from the business table only decide which P&L rows
            // each record feeds.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,";
            // The three text columns at the end of this part are read as routing keys in the loop,
            // never added to any cell.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo ";
            // Each book-account row is tied to its business row by assessee, AY and serial number
            // (SrNo = BussSrNo), so one row comes back per business entry for TPITRMod1.strAY. The
            // AY is placed inside quotes and the assessee number is concatenated unquoted.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo + " ";

            // dt2 is reused later for the totals query, so everything taken from these
            // book-account rows must be used inside the loop below.
            DataTable dt2 = default(DataTable);

            // Connect.GetTable returns the whole result as a DataTable, and the loop walks it by
            // index.
            dt2 = Connect.GetTable(TPITRMod1.strsql);
            // The counter is a short and the bound comes from Convert.ToInt16. An empty table
            // gives a bound of −1 and no passes, while more than 32768 rows would make
            // Convert.ToInt16 throw OverflowException before the first pass. Each row only adds to
            // cells, so row order does not change the totals.
            for (short k = 0, loopTo = Convert.ToInt16(dt2.Rows.Count - 1); k <= loopTo; k++)
            {
                // Only Business is upper-cased, so "44ad details" still matches the first branch.
                // BusOrProfNature and AuditSection further down are compared exactly, case
                // included.
                var business = Strings.UCase(dt2.Rows[k]["Business"].ToString());
                if (business == "44AD DETAILS")
                {
                    // 44AD rows feed P&L rows 104–110: row 104 collects AccountGTO and row 105
                    // collects CashRecp44AD. Each column goes through ToString and Conversion.Val,
                    // so a NULL column (empty string) counts as 0 and text with a numeric prefix
                    // keeps only that prefix.
                    sprPLAccount_Sheet1.Cells[104, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[104, intS].Value) + Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[105, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[105, intS].Value) + Conversion.Val(dt2.Rows[k]["CashRecp44AD"].ToString());
                    // Row 106 takes the larger of TotalTurnOver and GrossReceipts, less AccountGTO
                    // and CashRecp44AD. Example: TotalTurnOver 500000, GrossReceipts 600000,
                    // AccountGTO 200000 and CashRecp44AD 100000. Since 500000 < 600000, the code
                    // adds 600000 − 200000 − 100000 = 300000. On a tie the else branch uses
                    // TotalTurnOver, which gives the same number.
                    if (Conversion.Val(dt2.Rows[k]["TotalTurnOver"].ToString()) < Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[106, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()) - Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString()) - Conversion.Val(dt2.Rows[k]["CashRecp44AD"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[106, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[106, intS].Value) + Conversion.Val(dt2.Rows[k]["TotalTurnOver"].ToString()) - Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString()) - Conversion.Val(dt2.Rows[k]["CashRecp44AD"].ToString());
                    }

                    // Row 109 adds the greater of Account6per and GTO6PerAbove. On a tie the else
                    // branch adds GTO6PerAbove, which is the same amount. Example: Account6per
                    // 30000 and GTO6PerAbove 36000 adds 36000.
                    if (Conversion.Val(dt2.Rows[k]["Account6per"].ToString()) > Conversion.Val(dt2.Rows[k]["GTO6PerAbove"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[109, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, intS].Value) + Conversion.Val(dt2.Rows[k]["Account6per"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[109, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, intS].Value) + Conversion.Val(dt2.Rows[k]["GTO6PerAbove"].ToString());
                    }

                    // Row 110 uses the same larger-of rule on DeemedProfit and GTO8PerAbove, so
                    // each 44AD row contributes exactly one of the two values, never both.
                    if (Conversion.Val(dt2.Rows[k]["DeemedProfit"].ToString()) > Conversion.Val(dt2.Rows[k]["GTO8PerAbove"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[110, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, intS].Value) + Conversion.Val(dt2.Rows[k]["DeemedProfit"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[110, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, intS].Value) + Conversion.Val(dt2.Rows[k]["GTO8PerAbove"].ToString());
                    }
                }
                else if (business == "44ADA DETAILS")
                {

                    // 44ADA rows mirror the 44AD branch on rows 113–117 but read CashRecp44ADA for
                    // cash receipts. Row 116 is not touched in this branch.
                    sprPLAccount_Sheet1.Cells[113, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[113, intS].Value) + Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[114, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, intS].Value) + Conversion.Val(dt2.Rows[k]["CashRecp44ADA"].ToString());
                    // Same larger-of rule for row 115. Example: TotalTurnOver 800000,
                    // GrossReceipts 750000, AccountGTO 400000 and CashRecp44ADA 50000. Since
                    // 800000 is not less than 750000, the else branch adds 800000 − 400000 − 50000
                    // = 350000.
                    if (Conversion.Val(dt2.Rows[k]["TotalTurnOver"].ToString()) < Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[115, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()) - Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString()) - Conversion.Val(dt2.Rows[k]["CashRecp44ADA"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[115, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, intS].Value) + Conversion.Val(dt2.Rows[k]["TotalTurnOver"].ToString()) - Conversion.Val(dt2.Rows[k]["AccountGTO"].ToString()) - Conversion.Val(dt2.Rows[k]["CashRecp44ADA"].ToString());
                    }

                    // Row 117 adds the larger of DeemedProfit and NetProfit44AD. This branch
                    // compares against NetProfit44AD, not against a GTO column as the 44AD branch
                    // does.
                    if (Conversion.Val(dt2.Rows[k]["DeemedProfit"].ToString()) > Conversion.Val(dt2.Rows[k]["NetProfit44AD"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[117, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, intS].Value) + Conversion.Val(dt2.Rows[k]["Deemedprofit"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[117, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[117, intS].Value) + Conversion.Val(dt2.Rows[k]["NetProfit44AD"].ToString());
                    }
                }
                else if (business != "44AE DETAILS")
                {
                    // BusOrProfNature is read as stored, without trimming or case change, so a
                    // differently cased value does not match and drops through to the
                    // audit-section test.
                    var prof = dt2.Rows[k]["BusOrProfNature"].ToString();
                    if (prof == "Speculation Business")
                    {
                        // Speculation rows add gross receipts, gross profit and expenses to rows
                        // 135, 136 and 137 respectively.
                        sprPLAccount_Sheet1.Cells[135, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString());
                        sprPLAccount_Sheet1.Cells[136, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[137, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[137, intS].Value) + Conversion.Val(dt2.Rows[k]["Expences"].ToString());
                    }
                    else if (prof == "Specified Business")
                    {
                        // Specified-business rows split receipts: row 121 gets
                        // GrossReceiptsacPayee and row 122 gets the remainder. Example:
                        // GrossReceipts 500000 with GrossReceiptsacPayee 300000 adds 300000 to row
                        // 121 and 200000 to row 122. Rows 123 and 124 take GrossProfit and
                        // Expences.
                        sprPLAccount_Sheet1.Cells[121, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[122, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()) - Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[123, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[124, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, intS].Value) + Conversion.Val(dt2.Rows[k]["Expences"].ToString());
                    }
                    else
                    {
                        // Any other nature is routed by AuditSection. A value that matches neither
                        // string below adds nothing to any row.
                        var auditsec = dt2.Rows[k]["AuditSection"].ToString();
                        if (auditsec == "Business not u/s 44AD")
                        {
                            // "Business not u/s 44AD" feeds the same rows 121–124 as a specified
                            // business, with the same receipts split.
                            sprPLAccount_Sheet1.Cells[121, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[121, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[122, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()) - Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[123, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[123, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[124, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[124, intS].Value) + Conversion.Val(dt2.Rows[k]["Expences"].ToString());
                        }
                        else if (auditsec == "Profession not u/s 44ADA")
                        {
                            // "Profession not u/s 44ADA" feeds rows 128–131 with the same four
                            // amounts and the same receipts split as rows 121–124.
                            sprPLAccount_Sheet1.Cells[128, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[129, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossReceipts"].ToString()) - Conversion.Val(dt2.Rows[k]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[130, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[130, intS].Value) + Conversion.Val(dt2.Rows[k]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[131, intS].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[131, intS].Value) + Conversion.Val(dt2.Rows[k]["Expences"].ToString());
                        }
                    }
                }
            }
            // Counts FinPLIndOrHUF rows for the assessee, keyed on TPITRMod1.strFY rather than the
            // strAY used above. The scalar is passed through Val, rounded and narrowed to short,
            // so a NULL or empty result becomes 0.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";
            // With no rows, the method stops after the schedule loop. Cells outside rows 104–147
            // keep whatever they held before, and none of the six detail tables is cleared,
            // because their Clear calls sit inside the totals block.
            if (Convert.ToInt16(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql))))  <= 0)
            {
                // The handlers still run on this path, with null sender and args, so they see the
                // schedule values the loop just accumulated.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
                return;
            }

            //******** Header -Manufacturing Account *****************
            TPITRMod1.strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,";
            // One aggregate query without GROUP BY sums each column over every matching
            // FinPLIndOrHUF row, so it returns a single row holding totals across the assessee's
            // businesses. A column whose values are all NULL sums to NULL, which reads back as an
            // empty string and becomes 0 through Val.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(Otheroperating) AS Otheroperating, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, SUM(CommissionOthIncome) AS CommissionOthIncome,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, SUM(AgricultureIncome) AS AgricultureIncome,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(AnyOtherIncome) AS AnyOtherIncome, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages,SUM(Bonus) AS Bonus, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation, SUM(ContributionToRecgPF) AS ContributionToRecgPF,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences) ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + " AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, SUM(TelephoneExpences) AS TelephoneExpences,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation) ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + " AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid) ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + " AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(OtherProvision) AS OtherProvision,SUM(InterestAmount) ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + " AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax,SUM(ProvisionForFBT) AS ProvisionForFBT, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, ";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(TransferToReserveSurplus) AS TransferToReserveSurplus,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, ";
            // The manu_ sums feed the manufacturing sheet and the tra_ sums feed the trading
            // sheet. The PL_ sums, and the other receipt and profit sums below, are added onto the
            // schedule rows already filled by the loop.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr ,sum(PL_44AD_othgr) as PL_44AD_othgr,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(PL_44ADA_acgr) as PL_44ADA_acgr ,sum(PL_44ADA_othgr) as PL_44ADA_othgr,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome,";
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "sum(NRITurnover) as NRITurnover,sum(NRINetProfit) as NRINetProfit,sum(FNOTurnover) as FNOTurnover,sum(FNOIncome) as FNOIncome ";
            // The code below reads each value by its alias through Rows[0][...], so renaming an
            // alias requires changing the matching lookup. The FY and assessee number are
            // concatenated the same way as in the count query.
            TPITRMod1.strsql = "" + TPITRMod1.strsql + "FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";

            // This replaces dt2 and discards the book-account rows, which are no longer needed
            // once the loop has finished.
            dt2 = Connect.GetTable(TPITRMod1.strsql);
            // After the count check this aggregate yields one row, and Rows[0] is the only row
            // read. If no row came back, no sheet would be written and the three handlers would
            // not be called.
            if (dt2.Rows.Count > 0)
            {
                // Manufacturing sheet rows 1–2 take opening stock and rows 4–17 take the manu_
                // columns. Rows 21–22 take closing stock. Rows 3, 6, 10, 11 and 18–20 are not
                // written here.
                sprManuAc_Sheet1.Cells[1, intS].Value = Conversion.Val(dt2.Rows[0]["OpeningStockRawMaterial"].ToString().ToString());
                sprManuAc_Sheet1.Cells[2, intS].Value = Conversion.Val(dt2.Rows[0]["OpeningStockWork"].ToString());

                sprManuAc_Sheet1.Cells[4, intS].Value = Conversion.Val(dt2.Rows[0]["manu_Purchase"].ToString());
                sprManuAc_Sheet1.Cells[5, intS].Value = Conversion.Val(dt2.Rows[0]["manu_DirectWages"].ToString());

                sprManuAc_Sheet1.Cells[7, intS].Value = Conversion.Val(dt2.Rows[0]["manu_Carriageinward"].ToString());
                sprManuAc_Sheet1.Cells[8, intS].Value = Conversion.Val(dt2.Rows[0]["manu_Power"].ToString());
                sprManuAc_Sheet1.Cells[9, intS].Value = Conversion.Val(dt2.Rows[0]["manu_OtherDirect"].ToString());

                sprManuAc_Sheet1.Cells[12, intS].Value = Conversion.Val(dt2.Rows[0]["manu_Indirectwages"].ToString());
                sprManuAc_Sheet1.Cells[13, intS].Value = Conversion.Val(dt2.Rows[0]["manu_FactoryRent"].ToString());
                sprManuAc_Sheet1.Cells[14, intS].Value = Conversion.Val(dt2.Rows[0]["manu_FactoryInsu"].ToString());
                sprManuAc_Sheet1.Cells[15, intS].Value = Conversion.Val(dt2.Rows[0]["manu_FactoryFuel"].ToString());
                sprManuAc_Sheet1.Cells[16, intS].Value = Conversion.Val(dt2.Rows[0]["manu_FactoryGen"].ToString());
                sprManuAc_Sheet1.Cells[17, intS].Value = Conversion.Val(dt2.Rows[0]["manu_Depreciation"].ToString());

                sprManuAc_Sheet1.Cells[21, intS].Value = Conversion.Val(dt2.Rows[0]["ClosingStockRawMaterial"].ToString());
                sprManuAc_Sheet1.Cells[22, intS].Value = Conversion.Val(dt2.Rows[0]["ClosingStockWork"].ToString());

                //****** Trading Account *******
                sprTrading_Sheet1.Cells[2, intS].Value = Conversion.Val(dt2.Rows[0]["Salesofgoods"].ToString());
                // Trading sheet rows 2–4 take sales of goods, sales of services and other
                // operating revenue. Row 4's total also decides below whether its detail lines are
                // loaded.
                sprTrading_Sheet1.Cells[3, intS].Value = Conversion.Val(dt2.Rows[0]["Salesofservices"].ToString());
                sprTrading_Sheet1.Cells[4, intS].Value = Conversion.Val(dt2.Rows[0]["Otheroperating"].ToString());

                // The detail table is emptied before the amount test, so a zero total leaves it
                // empty instead of holding lines from an earlier assessee or year.
                dtPL_TR_OOR.Clear();
                // Detail lines are looked up only when the summed Otheroperating total is
                // non-zero. The query takes FinAmountDetails rows under the header 'Other
                // operating revenues-Trading' whose business name is one of the assessee's
                // FinPLIndOrHUF businesses for that FY.
                if (Conversion.Val(dt2.Rows[0]["Otheroperating"].ToString()) != 0)
                {
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        // One detail row is added per FinAmountDetails row. Col1 takes the
                        // Discription text and Col2 the Amount through Val. AssesseeNo, AY and
                        // ITRType "ITR-3" are the same on every row. The Int16 bound behaves as in
                        // the first loop.
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_TR_OOR.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            // Description is not taken from the database: every row carries the
                            // Tag of column 5 at row 4 of the P&L sheet.
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[4, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            drOther["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            drOther["ITRType"] = "ITR-3";
                            dtPL_TR_OOR.Rows.Add(drOther);
                        }
                    }
                }


                // Trading rows 6–15 take gross professional receipts and the duties and taxes on
                // sales, with the four GST totals in rows 11–14.
                sprTrading_Sheet1.Cells[6, intS].Value = Conversion.Val(dt2.Rows[0]["GrossProfession"].ToString());
                sprTrading_Sheet1.Cells[8, intS].Value = Conversion.Val(dt2.Rows[0]["UnionExciseDuties"].ToString());
                sprTrading_Sheet1.Cells[9, intS].Value = Conversion.Val(dt2.Rows[0]["ServiceTax"].ToString());
                sprTrading_Sheet1.Cells[10, intS].Value = Conversion.Val(dt2.Rows[0]["VAT"].ToString());
                sprTrading_Sheet1.Cells[11, intS].Value = Conversion.Val(dt2.Rows[0]["CGST"].ToString());
                sprTrading_Sheet1.Cells[12, intS].Value = Conversion.Val(dt2.Rows[0]["SGST"].ToString());
                sprTrading_Sheet1.Cells[13, intS].Value = Conversion.Val(dt2.Rows[0]["IGST"].ToString());
                sprTrading_Sheet1.Cells[14, intS].Value = Conversion.Val(dt2.Rows[0]["UGST"].ToString());
                sprTrading_Sheet1.Cells[15, intS].Value = Conversion.Val(dt2.Rows[0]["AnyOtherDuty"].ToString());

                // Row 18 takes closing stock of finished goods, row 20 opening stock and row 21
                // purchases.
                sprTrading_Sheet1.Cells[18, intS].Value = Conversion.Val(dt2.Rows[0]["ClosingStockFinished"].ToString());
                sprTrading_Sheet1.Cells[20, intS].Value = Conversion.Val(dt2.Rows[0]["OpeningStockFinished"].ToString());
                sprTrading_Sheet1.Cells[21, intS].Value = Conversion.Val(dt2.Rows[0]["Purchases"].ToString());

                // Rows 23–25 take the tra_ direct-cost totals. Row 25's total decides below
                // whether the matching detail lines are loaded.
                sprTrading_Sheet1.Cells[23, intS].Value = Conversion.Val(dt2.Rows[0]["tra_Carriageinward"].ToString());
                sprTrading_Sheet1.Cells[24, intS].Value = Conversion.Val(dt2.Rows[0]["tra_power"].ToString());
                sprTrading_Sheet1.Cells[25, intS].Value = Conversion.Val(dt2.Rows[0]["tra_otherExpe"].ToString());

                // Same clear-then-load pattern for the header 'Other direct expenses-Trading',
                // used only when the tra_otherExpe total is non-zero. Each row's Description is
                // the Tag at P&L row 25, column 5.
                dtPL_TR_ODE.Clear();
                if (Conversion.Val(dt2.Rows[0]["tra_otherExpe"].ToString()) != 0)
                {
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_TR_ODE.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[25, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            drOther["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            drOther["ITRType"] = "ITR-3";
                            dtPL_TR_ODE.Rows.Add(drOther);
                        }
                    }
                }

                // Rows 28–38 take duties and taxes on purchases, with the four GST purchase totals
                // in rows 34–37.
                sprTrading_Sheet1.Cells[28, intS].Value = Conversion.Val(dt2.Rows[0]["CustomDuty"].ToString());
                sprTrading_Sheet1.Cells[29, intS].Value = Conversion.Val(dt2.Rows[0]["CounterVailingDuty"].ToString());
                sprTrading_Sheet1.Cells[30, intS].Value = Conversion.Val(dt2.Rows[0]["SpecialAdditionalDuty"].ToString());
                sprTrading_Sheet1.Cells[31, intS].Value = Conversion.Val(dt2.Rows[0]["UnionExciseDutyOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[32, intS].Value = Conversion.Val(dt2.Rows[0]["ServiceTaxOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[33, intS].Value = Conversion.Val(dt2.Rows[0]["VATOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[34, intS].Value = Conversion.Val(dt2.Rows[0]["CGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[35, intS].Value = Conversion.Val(dt2.Rows[0]["SGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[36, intS].Value = Conversion.Val(dt2.Rows[0]["IGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[37, intS].Value = Conversion.Val(dt2.Rows[0]["UGSTOnPurchase"].ToString());
                sprTrading_Sheet1.Cells[38, intS].Value = Conversion.Val(dt2.Rows[0]["AnyOtherTaxPaid"].ToString());

                // Rows 42–45 take the intraday and FNO turnover and income totals.
                sprTrading_Sheet1.Cells[42, intS].Value = Conversion.Val(dt2.Rows[0]["IntraDayTurnover"].ToString());
                sprTrading_Sheet1.Cells[43, intS].Value = Conversion.Val(dt2.Rows[0]["IntraDayIncome"].ToString());
                sprTrading_Sheet1.Cells[44, intS].Value = Conversion.Val(dt2.Rows[0]["FNOTurnover"].ToString());
                sprTrading_Sheet1.Cells[45, intS].Value = Conversion.Val(dt2.Rows[0]["FNOIncome"].ToString());

                //*****P L Account*********
                sprPLAccount_Sheet1.Cells[2, intS].Text = Conversion.Val(dt2.Rows[0]["Rent"].ToString()).ToString();
                // P&L cells are written through Text as the string form of the Val result, so a
                // NULL total shows as "0" rather than blank. Rows 2–12 take the income totals.
                sprPLAccount_Sheet1.Cells[3, intS].Text = Conversion.Val(dt2.Rows[0]["CommissionOthIncome"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[4, intS].Text = Conversion.Val(dt2.Rows[0]["Dividend"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[5, intS].Text = Conversion.Val(dt2.Rows[0]["Interest"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[6, intS].Text = Conversion.Val(dt2.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[7, intS].Text = Conversion.Val(dt2.Rows[0]["ProfitOnSaleOnInvest"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[8, intS].Text = Conversion.Val(dt2.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[9, intS].Text = Conversion.Val(dt2.Rows[0]["ProfitOnCurrencyFluctuation"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[10, intS].Text = Conversion.Val(dt2.Rows[0]["Inv_FMV"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[11, intS].Text = Conversion.Val(dt2.Rows[0]["AgricultureIncome"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[12, intS].Text = Conversion.Val(dt2.Rows[0]["AnyOtherIncome"].ToString()).ToString();

                // Unlike the trading lookups, this test for 'Any other income-PL Account' only
                // checks that the summed text is non-empty. The detail query therefore runs even
                // when the total is 0 and is skipped only when the column sums to NULL. The
                // Description Tag is read from P&L row 82, column 5.
                dtPL_AOI.Clear();
                if (Operators.CompareString(dt2.Rows[0]["AnyOtherIncome"].ToString(), "", false) != 0)
                {
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_AOI.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            drOther["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            drOther["ITRType"] = "ITR-3";
                            dtPL_AOI.Rows.Add(drOther);
                        }
                    }
                }


                // Rows 15–20 and 22–31 each copy one summed expense column. Rows 21 and 32 are not
                // written here.
                sprPLAccount_Sheet1.Cells[15, intS].Text = Conversion.Val(dt2.Rows[0]["Freight"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[16, intS].Text = Conversion.Val(dt2.Rows[0]["Consumption"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[17, intS].Text = Conversion.Val(dt2.Rows[0]["PowerAndFuel"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[18, intS].Text = Conversion.Val(dt2.Rows[0]["Rents"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[19, intS].Text = Conversion.Val(dt2.Rows[0]["RepairsToBuilding"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[20, intS].Text = Conversion.Val(dt2.Rows[0]["RepairsToMachinery"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[22, intS].Text = Conversion.Val(dt2.Rows[0]["SalaryAndWages"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[23, intS].Text = Conversion.Val(dt2.Rows[0]["Bonus"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[24, intS].Text = Conversion.Val(dt2.Rows[0]["Reimbursement"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[25, intS].Text = Conversion.Val(dt2.Rows[0]["LeaveEncashment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[26, intS].Text = Conversion.Val(dt2.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[27, intS].Text = Conversion.Val(dt2.Rows[0]["ContributionToSuperAnnuation"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[28, intS].Text = Conversion.Val(dt2.Rows[0]["ContributionToRecgPF"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[29, intS].Text = Conversion.Val(dt2.Rows[0]["ContributionToGradutyFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[30, intS].Text = Conversion.Val(dt2.Rows[0]["ContributionToOtherFund"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[31, intS].Text = Conversion.Val(dt2.Rows[0]["AnyOtherBenefit"].ToString()).ToString();

                // Row 34 receives the raw AmountIfYes text without Val, so a NULL total leaves it
                // blank. Row 33 then shows "Yes" only when that amount is greater than zero, and
                // "No" for zero, negative or empty values; 12500, for example, gives "Yes".
                sprPLAccount_Sheet1.Cells[34, intS].Text = dt2.Rows[0]["AmountIfYes"].ToString();
                if (Conversion.Val(dt2.Rows[0]["AmountIfYes"].ToString()) > 0)
                {
                    sprPLAccount_Sheet1.Cells[33, intS].Text = "Yes";
                }
                else
                {
                    sprPLAccount_Sheet1.Cells[33, intS].Text = "No";
                }

                // Rows 36–81 each copy one summed column. Rows 40, 47, 50, 51, 54, 55, 58, 70 and
                // 80 are left untouched.
                sprPLAccount_Sheet1.Cells[36, intS].Text = Conversion.Val(dt2.Rows[0]["MedicalInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[37, intS].Text = Conversion.Val(dt2.Rows[0]["LIP"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[38, intS].Text = Conversion.Val(dt2.Rows[0]["KeyMansInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[39, intS].Text = Conversion.Val(dt2.Rows[0]["OtherInsurance"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[41, intS].Text = Conversion.Val(dt2.Rows[0]["WorkExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[42, intS].Text = Conversion.Val(dt2.Rows[0]["Entertainment"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[43, intS].Text = Conversion.Val(dt2.Rows[0]["Hospitality"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[44, intS].Text = Conversion.Val(dt2.Rows[0]["Conference"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[45, intS].Text = Conversion.Val(dt2.Rows[0]["SalesAndPromotion"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[46, intS].Text = Conversion.Val(dt2.Rows[0]["Advertisement"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[48, intS].Text = Conversion.Val(dt2.Rows[0]["CommissionPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[49, intS].Text = Conversion.Val(dt2.Rows[0]["CommissionOthers"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[52, intS].Text = Conversion.Val(dt2.Rows[0]["RoyaltyPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[53, intS].Text = Conversion.Val(dt2.Rows[0]["RoyaltyWork"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[56, intS].Text = Conversion.Val(dt2.Rows[0]["ProfesionalPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[57, intS].Text = Conversion.Val(dt2.Rows[0]["ProfesionalWork"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[59, intS].Text = Conversion.Val(dt2.Rows[0]["HotelBoarding"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[60, intS].Text = Conversion.Val(dt2.Rows[0]["TravelingExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[61, intS].Text = Conversion.Val(dt2.Rows[0]["Foreignexpenses"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[62, intS].Text = Conversion.Val(dt2.Rows[0]["ConveyanceExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[63, intS].Text = Conversion.Val(dt2.Rows[0]["TelephoneExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[64, intS].Text = Conversion.Val(dt2.Rows[0]["GuestHouseExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[65, intS].Text = Conversion.Val(dt2.Rows[0]["ClubExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[66, intS].Text = Conversion.Val(dt2.Rows[0]["FestivalCelebrationExpences"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[67, intS].Text = Conversion.Val(dt2.Rows[0]["ScholarShip"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[68, intS].Text = Conversion.Val(dt2.Rows[0]["Gift"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[69, intS].Text = Conversion.Val(dt2.Rows[0]["Donation"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[71, intS].Text = Conversion.Val(dt2.Rows[0]["UnionExciseDutyTaxPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[72, intS].Text = Conversion.Val(dt2.Rows[0]["ServiceTaxPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[73, intS].Text = Conversion.Val(dt2.Rows[0]["VATPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[74, intS].Text = Conversion.Val(dt2.Rows[0]["CessPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[75, intS].Text = Conversion.Val(dt2.Rows[0]["CGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[76, intS].Text = Conversion.Val(dt2.Rows[0]["SGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[77, intS].Text = Conversion.Val(dt2.Rows[0]["IGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[78, intS].Text = Conversion.Val(dt2.Rows[0]["UGSTPaid"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[79, intS].Text = Conversion.Val(dt2.Rows[0]["AnyOtherRatePaid"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[81, intS].Text = Conversion.Val(dt2.Rows[0]["AuditFee"].ToString()).ToString();

                // The other-expenses details use the same non-empty text test as 'any other
                // income'. They are loaded before row 82 itself is written and take their
                // Description from the Tag at P&L row 82, column 5.
                dtPL_OthEx.Clear();
                if (Operators.CompareString(dt2.Rows[0]["OtherExpences"].ToString(), "", false) != 0)
                {
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_OthEx.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[82, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            drOther["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            drOther["ITRType"] = "ITR-3";
                            dtPL_OthEx.Rows.Add(drOther);
                        }
                    }
                }

                sprPLAccount_Sheet1.Cells[82, intS].Text = Conversion.Val(dt2.Rows[0]["OtherExpences"].ToString()).ToString();

                // Bad-debt details follow the same pattern under the header 'Bad debts-PL
                // Account', with the Description Tag read from row 83.
                dtPL_BadD.Clear();
                if (Operators.CompareString(dt2.Rows[0]["BadDebts"].ToString(), "", false) != 0)
                {
                    TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        i = 0;
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_BadD.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[83, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                            drOther["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                            drOther["ITRType"] = "ITR-3";
                            dtPL_BadD.Rows.Add(drOther);
                        }
                    }
                }

                sprPLAccount_Sheet1.Cells[83, intS].Text = Conversion.Val(dt2.Rows[0]["BadDebts"].ToString()).ToString();

                // Row 84 is written first because the next check reads this cell back rather than
                // reading the query column.
                sprPLAccount_Sheet1.Cells[84, intS].Text = Conversion.Val(dt2.Rows[0]["BaddebtsOthersmorethanRsonelakh"].ToString()).ToString();

                dtPL_OthBadD.Clear();
                // When row 84 holds a non-zero amount, detail rows come from IT_TablePrint entries
                // whose Description is 'PLBaddbts', with strFY placed in the AY condition.
                if (Conversion.Val(sprPLAccount_Sheet1.Cells[84, intS].Value) != 0)
                {
                    TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
                    dt1 = new DataTable();
                    dt1 = Connect.GetTable(TPITRMod1.strsql);
                    if (dt1.Rows.Count > 0)
                    {
                        // Source columns are shifted on copy. Col1 stays Col1, Col3–Col7 become
                        // Col2–Col6, Col8 passes through TPITRMod1.EncodeState into Col7, Col9 and
                        // Col10 become Col8 and Col9, and source Col2 moves last into Col10. No
                        // value here passes through Val.
                        for (intM = 0; intM <= Convert.ToInt16(dt1.Rows.Count - 1); intM++)
                        {
                            var drOther = dtPL_OthBadD.NewRow();
                            drOther["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            drOther["AY"] = TPITRMod1.strAY;
                            drOther["Description"] = sprPLAccount_Sheet1.Cells[84, 5].Tag;
                            drOther["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                            drOther["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                            drOther["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                            drOther["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                            drOther["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                            drOther["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                            drOther["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                            drOther["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                            drOther["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                            drOther["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                            drOther["ITRType"] = "ITR-3";
                            dtPL_OthBadD.Rows.Add(drOther);
                        }
                    }
                }

                // Rows 85–101 each copy one summed column; rows 86, 89, 90, 93, 95, 98 and 100 are
                // not written here.
                sprPLAccount_Sheet1.Cells[85, intS].Text = Conversion.Val(dt2.Rows[0]["BaddebtsOtherslessthanRsonelakh"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[87, intS].Text = Conversion.Val(dt2.Rows[0]["ProvisionForBadDebts"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[88, intS].Text = Conversion.Val(dt2.Rows[0]["OtherProvision"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[91, intS].Text = Conversion.Val(dt2.Rows[0]["InterestAmount"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[92, intS].Text = Conversion.Val(dt2.Rows[0]["InterestOthers"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[94, intS].Text = Conversion.Val(dt2.Rows[0]["DepreciationAmount"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[96, intS].Text = Conversion.Val(dt2.Rows[0]["ProvisionForCurrentTax"].ToString()).ToString();
                sprPLAccount_Sheet1.Cells[97, intS].Text = Conversion.Val(dt2.Rows[0]["ProfitForDeferredTax"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[99, intS].Text = Conversion.Val(dt2.Rows[0]["BalanceBFFromPreviousYear"].ToString()).ToString();

                sprPLAccount_Sheet1.Cells[101, intS].Text = Conversion.Val(dt2.Rows[0]["TransferToReserveSurplus"].ToString()).ToString();

                // From row 104 on, each cell's Value accumulated by the loop is read back, the
                // FinPLIndOrHUF total is added, and the sum is written as Text. Example: row 104
                // holding 200000 from 44AD rows, with PL_44AD_acgr summing to 50000, shows
                // "250000".
                sprPLAccount_Sheet1.Cells[104, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[104, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44AD_acgr"].ToString()));
                sprPLAccount_Sheet1.Cells[105, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[105, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44AD_Cash"].ToString()));
                sprPLAccount_Sheet1.Cells[106, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[106, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44AD_othgr"].ToString()));

                sprPLAccount_Sheet1.Cells[109, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44AD_6per"].ToString()));
                sprPLAccount_Sheet1.Cells[110, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[110, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44AD_8per"].ToString()));

                sprPLAccount_Sheet1.Cells[113, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[113, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44ADA_acgr"].ToString()));
                sprPLAccount_Sheet1.Cells[114, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[114, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44ADA_Cash"].ToString()));
                sprPLAccount_Sheet1.Cells[115, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[115, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44ADA_othgr"].ToString()));
                // Row 116 got nothing in the loop, so after the reset it shows only the
                // PL_44ADA_gr total.
                sprPLAccount_Sheet1.Cells[116, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[116, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44ADA_gr"].ToString()));
                sprPLAccount_Sheet1.Cells[117, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[117, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_44ADA"].ToString()));

                // Rows 121–124 combine the specified and non-44AD business amounts from the loop
                // with GrossReceiptsAcc, GrossReceiptsOth, GrossProfit and ExpencesPY.
                sprPLAccount_Sheet1.Cells[121, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, intS].Value) + Conversion.Val(dt2.Rows[0]["GrossReceiptsAcc"].ToString()));
                sprPLAccount_Sheet1.Cells[122, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[122, intS].Value) + Conversion.Val(dt2.Rows[0]["GrossReceiptsOth"].ToString()));
                sprPLAccount_Sheet1.Cells[123, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[123, intS].Value) + Conversion.Val(dt2.Rows[0]["GrossProfit"].ToString()));
                sprPLAccount_Sheet1.Cells[124, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[124, intS].Value) + Conversion.Val(dt2.Rows[0]["ExpencesPY"].ToString()));

                // Rows 128–131 add the profession totals onto the profession amounts from the
                // loop.
                sprPLAccount_Sheet1.Cells[128, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_profe_gr_ac"].ToString()));
                sprPLAccount_Sheet1.Cells[129, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[129, intS].Value) + Conversion.Val(dt2.Rows[0]["GrossReceiptsProfession"].ToString()));
                sprPLAccount_Sheet1.Cells[130, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[130, intS].Value) + Conversion.Val(dt2.Rows[0]["GrossProfitProfession"].ToString()));
                sprPLAccount_Sheet1.Cells[131, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[131, intS].Value) + Conversion.Val(dt2.Rows[0]["ExpencesPYProfession"].ToString()));

                // Rows 135–137 add the PL_spe_ totals onto the speculation amounts from the loop.
                sprPLAccount_Sheet1.Cells[135, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[135, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_spe_gr"].ToString()));
                sprPLAccount_Sheet1.Cells[136, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_spe_profit"].ToString()));
                sprPLAccount_Sheet1.Cells[137, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[137, intS].Value) + Conversion.Val(dt2.Rows[0]["PL_spe_exp"].ToString()));

                // Rows 141 and 147 got nothing in the loop, so they show only the NRITurnover and
                // NRINetProfit totals.
                sprPLAccount_Sheet1.Cells[141, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[141, intS].Value) + Conversion.Val(dt2.Rows[0]["NRITurnover"].ToString()));

                sprPLAccount_Sheet1.Cells[147, intS].Text = Convert.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[147, intS].Value) + Conversion.Val(dt2.Rows[0]["NRINetProfit"].ToString()));

                // The three Change handlers are called directly, with null sender and args, once
                // every cell is set. These are the same calls as on the early-return path, so the
                // handlers run against the fully loaded sheets.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
            }
        }
    }
}
