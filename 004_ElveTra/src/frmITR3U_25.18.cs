/*
 * Fills the form's manufacturing, trading and profit-and-loss sheets for the current assessee and
 * year from the database. FillSchedulePL first zeroes the summary rows 104–137 of the P&L sheet.
 * It then adds into them per-business figures from BookAccountDetails joined to
 * BusinessProfessionDetails. If FinPLIndOrHUF has rows for the assessee and financial year, one
 * summed row of it fills all three sheets and is added onto the summary rows, and six detail
 * tables are rebuilt from FinAmountDetails and IT_TablePrint. Either way it ends by calling the
 * manufacturing, trading and P&L change handlers, after every cell has been written. The assessee,
 * the years and the SQL text all live in shared TPITRMod1 fields (intAssesseeNo, strAY, strFY,
 * strsql).
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocIO;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR3U_25 : Form
    {
        /// <summary>
        /// Takes no arguments and returns nothing. It reads only from the database and TPITRMod1,
        /// and writes only into the three sheets and the form's detail tables. It can be called
        /// more than once: the summary rows are reset and each detail table is cleared before it is
        /// refilled, so a second call replaces values instead of adding to them. When FinPLIndOrHUF
        /// has no rows for the year, the manufacturing, trading and general P&amp;L cells keep
        /// whatever they held before, and only rows 104–137 change.
        /// </summary>
        private void FillSchedulePL()
        {
            // Column 6 is the amount column on all three sheets. Column 5 holds the label cells
            // whose Tag values later become the Description of detail rows. Every cell write in
            // this method goes through this index, so changing it moves them all.
            short colPL = 6;

            // Reset every summary row that the book-account loop adds into. The loop reads each
            // cell's current Value and adds to it, so without this reset a second call would count
            // the same figures twice: 400000 in row 104 would become 800000. Row 116 is zeroed
            // here but the loop never writes it; it only gets a value later from PL_44ADA_gr.
            sprPLAccount_Sheet1.Cells[104, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[105, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[106, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[107, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[109, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[110, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[111, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[113, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[114, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[115, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[116, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[117, colPL].Value = 0;
            // Rows 121–124 are shared by 'Specified Business' rows and by other-business rows
            // audited as 'Business not u/s 44AD'; both branches add into them.
            sprPLAccount_Sheet1.Cells[120, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[121, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[122, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[123, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[124, colPL].Value = 0;
            // Rows 128–131 receive the figures of rows whose audit section is 'Profession not u/s
            // 44ADA'.
            sprPLAccount_Sheet1.Cells[128, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[129, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[130, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[131, colPL].Value = 0;
            // Rows 135–137 collect speculation business receipts, gross profit and expenses.
            sprPLAccount_Sheet1.Cells[135, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[136, colPL].Value = 0;
            sprPLAccount_Sheet1.Cells[137, colPL].Value = 0;

            // Joins each book-account record (B) to its business record (A) for the assessee and
            // assessment year. A.SrNo = B.BussSrNo pairs a book record with its own business, so
            // the result has one row per book record. B supplies the amounts. A supplies the three
            // fields used to route each row: Business, BusOrProfNature and AuditSection. The
            // filter values are pasted into the SQL text, and the statement is kept in the shared
            // strsql field, which every later query overwrites.
            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection,A.BusOrProfNature " +
                "from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";
            // Connect.GetTable runs the statement and returns its rows. An empty table skips the
            // loop, so the summary rows stay at 0.
            DataTable dt = Connect.GetTable(TPITRMod1.strsql);
            // Short counter over every book row. With no rows, Rows.Count - 1 is -1 and the body
            // never runs. With more than 32768 rows, Convert.ToInt16 would throw
            // OverflowException.
            for (short i = 0; i <= System.Convert.ToInt16(dt.Rows.Count - 1); i = System.Convert.ToInt16(i + 1))
            {
                // Business names the section a row belongs to. Upper-casing it first lets the
                // exact, case-sensitive CompareString tests below match '44ad details' as well as
                // '44AD DETAILS'. A DBNull value becomes an empty string and falls through to the
                // last branch.
                string strTableName = Strings.UCase(dt.Rows[i]["Business"].ToString());
                // 44AD rows feed rows 104–110. Every column goes through Conversion.Val, so a NULL
                // (empty text) or non-numeric value counts as 0 instead of throwing.
                if (Operators.CompareString(strTableName, "44AD DETAILS", false) == 0)
                {
                    // Rows 104 and 105 add AccountGTO and CashRecp44AD, summed across all 44AD
                    // rows.
                    sprPLAccount_Sheet1.Cells[104, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, colPL].Value)) + Conversion.Val(dt.Rows[i]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[105, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, colPL].Value)) + Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());
                    // Row 106 gets the part of turnover left after AccountGTO and the cash
                    // receipts, based on whichever of TotalTurnOver and GrossReceipts is larger;
                    // on a tie TotalTurnOver is used, which is the same amount. Example:
                    // TotalTurnOver 500000, GrossReceipts 600000, AccountGTO 400000 and
                    // CashRecp44AD 50000 add 600000 - 400000 - 50000 = 150000. The addition is
                    // negative if the two parts exceed the chosen total.
                    if (Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[106, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[106, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, colPL].Value)) + Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44AD"].ToString());
                    }
                    // Row 109 adds the larger of Account6per and GTO6PerAbove; on a tie it adds
                    // GTO6PerAbove, which is equal. Example: 30000 against 24000 adds 30000.
                    if (Conversion.Val(dt.Rows[i]["Account6per"].ToString()) > Conversion.Val(dt.Rows[i]["GTO6PerAbove"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[109, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, colPL].Value)) + Conversion.Val(dt.Rows[i]["Account6per"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[109, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, colPL].Value)) + Conversion.Val(dt.Rows[i]["GTO6PerAbove"].ToString());
                    }
                    // Row 110 likewise adds the larger of DeemedProfit and GTO8PerAbove. Example:
                    // DeemedProfit 40000 against GTO8PerAbove 48000 adds 48000.
                    if (Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i]["GTO8PerAbove"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[110, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, colPL].Value)) + Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[110, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, colPL].Value)) + Conversion.Val(dt.Rows[i]["GTO8PerAbove"].ToString());
                    }
                }
                else if (Operators.CompareString(strTableName, "44ADA DETAILS", false) == 0)
                {
                    // 44ADA rows feed rows 113–117 the same way 44AD rows feed 104–110, but the
                    // cash column is CashRecp44ADA and nothing corresponds to rows 109–110.
                    sprPLAccount_Sheet1.Cells[113, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[113, colPL].Value)) + Conversion.Val(dt.Rows[i]["AccountGTO"].ToString());
                    sprPLAccount_Sheet1.Cells[114, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, colPL].Value)) + Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());
                    // Row 115 takes the larger of TotalTurnOver and GrossReceipts less AccountGTO
                    // and CashRecp44ADA, as for row 106. Example: turnover 300000, receipts
                    // 350000, AccountGTO 200000 and cash 20000 add 130000.
                    if (Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[115, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[115, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, colPL].Value)) + Conversion.Val(dt.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[i]["CashRecp44ADA"].ToString());
                    }
                    // Row 117 adds the larger of DeemedProfit and NetProfit44AD. One branch reads
                    // the column as 'Deemedprofit'. DataRow lookup by name falls back to a
                    // case-insensitive match, so both spellings read the same column.
                    if (Conversion.Val(dt.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[i]["NetProfit44AD"].ToString()))
                    {
                        sprPLAccount_Sheet1.Cells[117, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[117, colPL].Value)) + Conversion.Val(dt.Rows[i]["Deemedprofit"].ToString());
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[117, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[117, colPL].Value)) + Conversion.Val(dt.Rows[i]["NetProfit44AD"].ToString());
                    }
                }
                else if (Operators.CompareString(strTableName, "44AE DETAILS", false) == 0)
                {

                }
                else
                {
                    // Rows whose Business is '44AE DETAILS' contribute nothing. Every other row is
                    // routed by BusOrProfNature, compared exactly and without upper-casing, so
                    // only these precise spellings match.
                    string strBOP = dt.Rows[i]["BusOrProfNature"].ToString();
                    // Speculation business rows add GrossReceipts, GrossProfit and Expences to
                    // rows 135, 136 and 137.
                    if (Operators.CompareString(strBOP, "Speculation Business", false) == 0)
                    {
                        sprPLAccount_Sheet1.Cells[135, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[135, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString());
                        sprPLAccount_Sheet1.Cells[136, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[136, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[137, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, colPL].Value)) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                    }
                    else if (Operators.CompareString(strBOP, "Specified Business", false) == 0)
                    {
                        // 'Specified Business' rows split their receipts: row 121 gets
                        // GrossReceiptsacPayee and row 122 the rest of GrossReceipts. Example:
                        // GrossReceipts 800000 with 500000 in GrossReceiptsacPayee adds 500000 to
                        // row 121 and 300000 to row 122. Rows 123 and 124 then add GrossProfit and
                        // Expences.
                        sprPLAccount_Sheet1.Cells[121, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[122, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                        sprPLAccount_Sheet1.Cells[123, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                        sprPLAccount_Sheet1.Cells[124, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, colPL].Value)) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                    }
                    else
                    {
                        // Rows of any other nature are routed by AuditSection. A value other than
                        // the two tested strings, including an empty one, adds nothing to the
                        // sheet.
                        string strAudit = dt.Rows[i]["AuditSection"].ToString();
                        if (Operators.CompareString(strAudit, "Business not u/s 44AD", false) == 0)
                        {
                            // 'Business not u/s 44AD' rows use the same four rows and the same
                            // split as 'Specified Business', so their amounts merge into the same
                            // totals.
                            sprPLAccount_Sheet1.Cells[121, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[122, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[123, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[124, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, colPL].Value)) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                        }
                        else if (Operators.CompareString(strAudit, "Profession not u/s 44ADA", false) == 0)
                        {
                            // Profession rows follow the same layout in rows 128–131: receipts
                            // through GrossReceiptsacPayee, remaining receipts, gross profit,
                            // expenses.
                            sprPLAccount_Sheet1.Cells[128, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[128, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[129, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[129, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[i]["GrossReceiptsacPayee"].ToString());
                            sprPLAccount_Sheet1.Cells[130, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, colPL].Value)) + Conversion.Val(dt.Rows[i]["GrossProfit"].ToString());
                            sprPLAccount_Sheet1.Cells[131, colPL].Value = Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[131, colPL].Value)) + Conversion.Val(dt.Rows[i]["Expences"].ToString());
                        }
                    }
                }
            }

            // Counts FinPLIndOrHUF rows for the assessee and financial year. This query filters by
            // strFY, not by strAY as the first query does. The count decides whether the detailed
            // sheets are filled at all.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "'";
            // The count comes back as an object, becomes text, is parsed with Val and rounded to
            // an int. A result with no numeric text counts as 0 and sends control to the else
            // branch.
            if (System.Convert.ToInt32(Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString()))) > 0)
            {
                // Sums every column over all FinPLIndOrHUF rows of the assessee and year, so
                // several businesses collapse into one row of totals. A column that is NULL in
                // every matching row sums to NULL, which reads back as empty text and then as 0
                // through Val. Each alias repeats the column name, and the reads below depend on
                // those names.
                TPITRMod1.strsql = "SELECT SUM(Salesofgoods) AS Salesofgoods,SUM(Salesofservices) AS Salesofservices,sum(GrossProfession) as GrossProfession,SUM(Otheroperating) AS Otheroperating, " +
                    "SUM(UnionExciseDuties) AS UnionExciseDuties,SUM(ServiceTax) AS ServiceTax,SUM(VAT) AS VAT, SUM(AnyOtherDuty) AS AnyOtherDuty, SUM(Rent) AS Rent, " +
                    "SUM(CommissionOthIncome) AS CommissionOthIncome,SUM(Dividend) AS Dividend,SUM(Interest) AS Interest, SUM(ProfitOnSaleOfFixedAsset) AS ProfitOnSaleOfFixedAsset, " +
                    "SUM(ProfitOnSaleOnInvest) AS ProfitOnSaleOnInvest,SUM(ProfitOnSaleOfOtherInvestment) AS ProfitOnSaleOfOtherInvestment,SUM(ProfitOnCurrencyFluctuation) AS ProfitOnCurrencyFluctuation, " +
                    "SUM(AgricultureIncome) AS AgricultureIncome,SUM(AnyOtherIncome) AS AnyOtherIncome, SUM(ClosingStockRawMaterial) AS ClosingStockRawMaterial, SUM(ClosingStockWork) AS ClosingStockWork, " +
                    "SUM(ClosingStockFinished) AS ClosingStockFinished,SUM(OpeningStockRawMaterial) AS OpeningStockRawMaterial, SUM(OpeningStockWork) AS OpeningStockWork, SUM(OpeningStockFinished) AS OpeningStockFinished, " +
                    "SUM(Purchases) AS Purchases,SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SpecialAdditionalDuty) AS SpecialAdditionalDuty, SUM(UnionExciseDutyOnPurchase) AS UnionExciseDutyOnPurchase," +
                    "SUM(ServiceTaxOnPurchase) AS ServiceTaxOnPurchase, SUM(VATOnPurchase) AS VATOnPurchase, SUM(AnyOtherTaxPaid) AS AnyOtherTaxPaid, SUM(Freight) AS Freight, SUM(Consumption) AS Consumption," +
                    "SUM(PowerAndFuel) AS PowerAndFuel, SUM(Rents) AS Rents, SUM(RepairsToBuilding) AS RepairsToBuilding, SUM(RepairsToMachinery) AS RepairsToMachinery, SUM(SalaryAndWages) AS SalaryAndWages," +
                    "SUM(Bonus) AS Bonus, SUM(Reimbursement) AS Reimbursement, SUM(LeaveEncashment) AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit,SUM(ContributionToSuperAnnuation) AS ContributionToSuperAnnuation," +
                    " SUM(ContributionToRecgPF) AS ContributionToRecgPF,SUM(ContributionToGradutyFund) AS ContributionToGradutyFund, SUM(ContributionToOtherFund) AS ContributionToOtherFund, SUM(AnyOtherBenefit) AS AnyOtherBenefit," +
                    "SUM(FBTPaid) AS FBTPaid, SUM(AmountIfYes) AS AmountIfYes, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LIP) AS LIP, SUM(KeyMansInsurance) AS KeyMansInsurance," +
                    "SUM(OtherInsurance) AS OtherInsurance, SUM(WorkExpences) AS WorkExpences, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality," +
                    "SUM(Conference) AS Conference,SUM(SalesAndPromotion) AS SalesAndPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionPaid) AS CommissionPaid," +
                    "SUM(CommissionOthers) AS CommissionOthers, SUM(RoyaltyPaid) AS RoyaltyPaid, SUM(RoyaltyWork) AS RoyaltyWork, SUM(ProfesionalPaid) AS ProfesionalPaid," +
                    "SUM(ProfesionalWork) AS ProfesionalWork, SUM(HotelBoarding) AS HotelBoarding, SUM(TravelingExpences)  AS TravelingExpences,SUM(Foreignexpenses) AS Foreignexpenses, SUM(ConveyanceExpences) AS ConveyanceExpences, " +
                    "SUM(TelephoneExpences) AS TelephoneExpences,SUM(GuestHouseExpences) AS GuestHouseExpences, SUM(ClubExpences) AS ClubExpences, SUM(FestivalCelebrationExpences) AS FestivalCelebrationExpences," +
                    "SUM(ScholarShip) AS ScholarShip, SUM(Gift) AS Gift, SUM(Donation)  AS Donation, SUM(UnionExciseDutyTaxPaid) AS UnionExciseDutyTaxPaid," +
                    "SUM(ServiceTaxPaid) AS ServiceTaxPaid, SUM(VATPaid) AS VATPaid, SUM(CessPaid) AS CessPaid, SUM(AnyOtherRatePaid)  AS AnyOtherRatePaid, SUM(AuditFee) AS AuditFee," +
                    "SUM(OtherExpences) AS OtherExpences, SUM(BadDebts) AS BadDebts, SUM(BaddebtsOthersmorethanRsonelakh) AS BaddebtsOthersmorethanRsonelakh," +
                    "SUM(BaddebtsOtherslessthanRsonelakh) AS BaddebtsOtherslessthanRsonelakh, SUM(ProvisionForBadDebts) AS ProvisionForBadDebts, SUM(OtherProvision) AS OtherProvision," +
                    "SUM(InterestAmount)  AS InterestAmount, SUM(InterestOthers) AS InterestOthers, SUM(DepreciationAmount) AS DepreciationAmount, SUM(ProvisionForCurrentTax) AS ProvisionForCurrentTax," +
                    "SUM(ProvisionForFBT) AS ProvisionForFBT, SUM(ProfitForDeferredTax) AS ProfitForDeferredTax, SUM(BalanceBFFromPreviousYear) AS BalanceBFFromPreviousYear, SUM(TransferToReserveSurplus) AS TransferToReserveSurplus," +
                    "SUM(GrossReceiptsAcc) AS GrossReceiptsAcc,SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossProfit) AS GrossProfit, SUM(ExpencesPY) AS ExpencesPY, SUM(NetProfitPY) AS NetProfitPY,sum(GrossReceiptsProfession) as GrossReceiptsProfession," +
                    "sum(GrossProfitProfession) as GrossProfitProfession,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase," +
                    "sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,sum(ExpencesPYProfession) as ExpencesPYProfession,sum(NetProfitPYProfession) as NetProfitPYProfession, sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward," +
                    "sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr ," +
                    "sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr ,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr," +
                    "sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "'";
                // dt is reused here. The book-account rows are no longer needed, because their
                // totals already sit in the summary cells.
                dt = Connect.GetTable(TPITRMod1.strsql);
                // An aggregate query without GROUP BY returns exactly one row, so this check
                // normally passes. Every read below uses Rows[0].
                if (dt.Rows.Count > 0)
                {
                    // Manu A/c
                    sprManuAc_Sheet1.Cells[1, colPL].Value = Conversion.Val(dt.Rows[0]["OpeningStockRawMaterial"].ToString().ToString());
                    // Manufacturing sheet: opening stocks, purchases, direct wages and costs,
                    // factory overheads and depreciation, then closing stocks in rows 21–22. Each
                    // is parsed with Val, so a NULL sum shows as 0. Rows 3, 6, 10, 11 and 18–20
                    // are not written here.
                    sprManuAc_Sheet1.Cells[2, colPL].Value = Conversion.Val(dt.Rows[0]["OpeningStockWork"].ToString());
                    sprManuAc_Sheet1.Cells[4, colPL].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                    sprManuAc_Sheet1.Cells[5, colPL].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                    sprManuAc_Sheet1.Cells[7, colPL].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                    sprManuAc_Sheet1.Cells[8, colPL].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                    sprManuAc_Sheet1.Cells[9, colPL].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());
                    sprManuAc_Sheet1.Cells[12, colPL].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                    sprManuAc_Sheet1.Cells[13, colPL].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                    sprManuAc_Sheet1.Cells[14, colPL].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                    sprManuAc_Sheet1.Cells[15, colPL].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                    sprManuAc_Sheet1.Cells[16, colPL].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                    sprManuAc_Sheet1.Cells[17, colPL].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());
                    sprManuAc_Sheet1.Cells[21, colPL].Value = Conversion.Val(dt.Rows[0]["ClosingStockRawMaterial"].ToString());
                    sprManuAc_Sheet1.Cells[22, colPL].Value = Conversion.Val(dt.Rows[0]["ClosingStockWork"].ToString());

                    // Trading A/c
                    sprTrading_Sheet1.Cells[2, colPL].Value = Conversion.Val(dt.Rows[0]["Salesofgoods"].ToString());
                    // Trading sheet credit side: sales of goods in row 2, services in row 3, other
                    // operating revenue in row 4.
                    sprTrading_Sheet1.Cells[3, colPL].Value = Conversion.Val(dt.Rows[0]["Salesofservices"].ToString());
                    sprTrading_Sheet1.Cells[4, colPL].Value = Conversion.Val(dt.Rows[0]["Otheroperating"].ToString());
                    // The other-operating-revenue detail table is cleared even when no new rows
                    // follow, so rows from an earlier call never survive.
                    dtPL_TR_OOR.Clear();
                    // Detail lines are fetched only when the summed Otheroperating parses to a
                    // non-zero number; a NULL or 0 sum leaves the table empty.
                    if (Conversion.Val(dt.Rows[0]["Otheroperating"].ToString()) != 0)
                    {
                        // FinAmountDetails holds itemised lines under a Header label. The
                        // sub-select keeps only businesses that have a FinPLIndOrHUF record for
                        // the same assessee and year, the same set summed above.
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            // Adds one detail row per fetched line, with the same short-counter
                            // limits as the outer loop.
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                // Each detail row carries the assessee and AY. Description is the
                                // Tag of a label cell in column 5 of the P&L sheet. Col1 is the
                                // line's text, read from the column spelled 'Discription' in
                                // FinAmountDetails. Col2 is the parsed amount, and ITRType is the
                                // fixed 'ITR-3'. The three other FinAmountDetails tables below use
                                // the same layout.
                                DataRow dr = dtPL_TR_OOR.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[4, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                // Amount goes through Val, so a blank or NULL amount is stored as
                                // 0.
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_OOR.Rows.Add(dr);
                            }
                        }
                    }
                    // Row 6 holds GrossProfession. Rows 8–15 hold the duties and taxes on sales,
                    // with the four GST columns in rows 11–14.
                    sprTrading_Sheet1.Cells[6, colPL].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());
                    sprTrading_Sheet1.Cells[8, colPL].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuties"].ToString());
                    sprTrading_Sheet1.Cells[9, colPL].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                    sprTrading_Sheet1.Cells[10, colPL].Value = Conversion.Val(dt.Rows[0]["VAT"].ToString());
                    sprTrading_Sheet1.Cells[11, colPL].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                    sprTrading_Sheet1.Cells[12, colPL].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                    sprTrading_Sheet1.Cells[13, colPL].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                    sprTrading_Sheet1.Cells[14, colPL].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                    sprTrading_Sheet1.Cells[15, colPL].Value = Conversion.Val(dt.Rows[0]["AnyOtherDuty"].ToString());
                    // Closing stock of finished goods goes to row 18, opening stock to row 20,
                    // purchases to row 21 and direct expenses to rows 23–25.
                    sprTrading_Sheet1.Cells[18, colPL].Value = Conversion.Val(dt.Rows[0]["ClosingStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[20, colPL].Value = Conversion.Val(dt.Rows[0]["OpeningStockFinished"].ToString());
                    sprTrading_Sheet1.Cells[21, colPL].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());
                    sprTrading_Sheet1.Cells[23, colPL].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                    sprTrading_Sheet1.Cells[24, colPL].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                    sprTrading_Sheet1.Cells[25, colPL].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                    // Same clear-then-refill pattern for the other-direct-expenses detail table,
                    // run only when tra_otherExpe parses to a non-zero number.
                    dtPL_TR_ODE.Clear();
                    if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0)
                    {
                        // Header 'Other direct expenses-Trading' selects these lines. Description
                        // comes from the label Tag in row 25 of the P&L sheet.
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                DataRow dr = dtPL_TR_ODE.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[25, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_TR_ODE.Rows.Add(dr);
                            }
                        }
                    }
                    // Rows 28–38 take the duties and taxes on purchases, including GST in rows
                    // 34–37.
                    sprTrading_Sheet1.Cells[28, colPL].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                    sprTrading_Sheet1.Cells[29, colPL].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                    sprTrading_Sheet1.Cells[30, colPL].Value = Conversion.Val(dt.Rows[0]["SpecialAdditionalDuty"].ToString());
                    sprTrading_Sheet1.Cells[31, colPL].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[32, colPL].Value = Conversion.Val(dt.Rows[0]["ServiceTaxOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[33, colPL].Value = Conversion.Val(dt.Rows[0]["VATOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[34, colPL].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[35, colPL].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[36, colPL].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[37, colPL].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                    sprTrading_Sheet1.Cells[38, colPL].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxPaid"].ToString());
                    // Rows 42–43 take the summed intraday turnover and income.
                    sprTrading_Sheet1.Cells[42, colPL].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                    sprTrading_Sheet1.Cells[43, colPL].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());

                    // PL Account
                    sprPLAccount_Sheet1.Cells[2, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Rent"].ToString()));
                    // P&L income rows 2–12 are written through Text, not Value, as the string form
                    // of the parsed number; for example 1500 is written as '1500'.
                    sprPLAccount_Sheet1.Cells[3, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionOthIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[4, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Dividend"].ToString()));
                    sprPLAccount_Sheet1.Cells[5, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Interest"].ToString()));
                    sprPLAccount_Sheet1.Cells[6, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString()));
                    sprPLAccount_Sheet1.Cells[7, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOnInvest"].ToString()));
                    sprPLAccount_Sheet1.Cells[8, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString()));
                    sprPLAccount_Sheet1.Cells[9, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[10, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()));
                    sprPLAccount_Sheet1.Cells[11, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AgricultureIncome"].ToString()));
                    sprPLAccount_Sheet1.Cells[12, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherIncome"].ToString()));
                    // The any-other-income detail table is cleared first and refilled only when
                    // the summed AnyOtherIncome is not NULL. This test compares the raw text with
                    // an empty string, so a sum of 0 (text '0') still triggers the lookup, unlike
                    // the Val checks used for the trading tables.
                    dtPL_AOI.Clear();
                    if (Operators.CompareString(dt.Rows[0]["AnyOtherIncome"].ToString(), "", false) != 0)
                    {
                        // Header 'Any other income-PL Account'. Description is the label Tag of
                        // P&L row 82, the same cell the other-expenses table uses.
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                DataRow dr = dtPL_AOI.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_AOI.Rows.Add(dr);
                            }
                        }
                    }


                    // Expense rows 15–31: freight, consumption, power and fuel, rents, repairs,
                    // salaries and wages, then the employee-benefit and fund contributions.
                    sprPLAccount_Sheet1.Cells[15, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Freight"].ToString()));
                    sprPLAccount_Sheet1.Cells[16, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Consumption"].ToString()));
                    sprPLAccount_Sheet1.Cells[17, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["PowerAndFuel"].ToString()));
                    sprPLAccount_Sheet1.Cells[18, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Rents"].ToString()));
                    sprPLAccount_Sheet1.Cells[19, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RepairsToBuilding"].ToString()));
                    sprPLAccount_Sheet1.Cells[20, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RepairsToMachinery"].ToString()));
                    sprPLAccount_Sheet1.Cells[22, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SalaryAndWages"].ToString()));
                    sprPLAccount_Sheet1.Cells[23, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Bonus"].ToString()));
                    sprPLAccount_Sheet1.Cells[24, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Reimbursement"].ToString()));
                    sprPLAccount_Sheet1.Cells[25, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()));
                    sprPLAccount_Sheet1.Cells[26, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()));
                    sprPLAccount_Sheet1.Cells[27, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToSuperAnnuation"].ToString()));
                    sprPLAccount_Sheet1.Cells[28, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToRecgPF"].ToString()));
                    sprPLAccount_Sheet1.Cells[29, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToGradutyFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[30, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ContributionToOtherFund"].ToString()));
                    sprPLAccount_Sheet1.Cells[31, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherBenefit"].ToString()));
                    // Row 34 gets the raw AmountIfYes text, not a Val-parsed number, so a NULL sum
                    // leaves it empty. Row 33 is derived from it: a parsed value above 0 writes
                    // 'Yes', while 0, a negative amount or empty text writes 'No'.
                    sprPLAccount_Sheet1.Cells[34, colPL].Text = dt.Rows[0]["AmountIfYes"].ToString();
                    if (Conversion.Val(dt.Rows[0]["AmountIfYes"].ToString()) > 0)
                    {
                        sprPLAccount_Sheet1.Cells[33, colPL].Text = "Yes";
                    }
                    else
                    {
                        sprPLAccount_Sheet1.Cells[33, colPL].Text = "No";
                    }
                    // Insurance rows 36–39, then staff welfare, entertainment, hospitality,
                    // conference, promotion and advertisement in rows 41–46.
                    sprPLAccount_Sheet1.Cells[36, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[37, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["LIP"].ToString()));
                    sprPLAccount_Sheet1.Cells[38, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["KeyMansInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[39, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()));
                    sprPLAccount_Sheet1.Cells[41, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["WorkExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[42, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Entertainment"].ToString()));
                    sprPLAccount_Sheet1.Cells[43, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Hospitality"].ToString()));
                    sprPLAccount_Sheet1.Cells[44, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Conference"].ToString()));
                    sprPLAccount_Sheet1.Cells[45, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SalesAndPromotion"].ToString()));
                    sprPLAccount_Sheet1.Cells[46, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Advertisement"].ToString()));
                    // Commission, royalty and professional fees each come as a pair of columns, in
                    // rows 48–49, 52–53 and 56–57.
                    sprPLAccount_Sheet1.Cells[48, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[49, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CommissionOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[52, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RoyaltyPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[53, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["RoyaltyWork"].ToString()));
                    sprPLAccount_Sheet1.Cells[56, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfesionalPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[57, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfesionalWork"].ToString()));
                    // Hotel, travel, conveyance, telephone, guest house, club, festival,
                    // scholarship, gift and donation expenses fill rows 59–69.
                    sprPLAccount_Sheet1.Cells[59, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["HotelBoarding"].ToString()));
                    sprPLAccount_Sheet1.Cells[60, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TravelingExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[61, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Foreignexpenses"].ToString()));
                    sprPLAccount_Sheet1.Cells[62, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ConveyanceExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[63, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TelephoneExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[64, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["GuestHouseExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[65, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ClubExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[66, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["FestivalCelebrationExpences"].ToString()));
                    sprPLAccount_Sheet1.Cells[67, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ScholarShip"].ToString()));
                    sprPLAccount_Sheet1.Cells[68, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Gift"].ToString()));
                    sprPLAccount_Sheet1.Cells[69, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["Donation"].ToString()));
                    // Rates and taxes paid fill rows 71–79: excise, service tax, VAT, cess, the
                    // four GST columns and any other rate. Audit fee goes in row 81.
                    sprPLAccount_Sheet1.Cells[71, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[72, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ServiceTaxPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[73, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["VATPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[74, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CessPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[75, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[76, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[77, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[78, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[79, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AnyOtherRatePaid"].ToString()));
                    sprPLAccount_Sheet1.Cells[81, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["AuditFee"].ToString()));
                    // The other-expenses detail table is cleared and refilled under the same
                    // non-empty-text test as any other income.
                    dtPL_OthEx.Clear();
                    if (Operators.CompareString(dt.Rows[0]["OtherExpences"].ToString(), "", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                DataRow dr = dtPL_OthEx.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[82, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthEx.Rows.Add(dr);
                            }
                        }
                    }
                    // Row 82 gets the summed OtherExpences after its detail rows are built.
                    // Neither step reads the other's result, so their order does not matter.
                    sprPLAccount_Sheet1.Cells[82, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherExpences"].ToString()));
                    // The bad-debts detail table is rebuilt from FinAmountDetails header 'Bad
                    // debts-PL Account', with Description taken from label row 83.
                    dtPL_BadD.Clear();
                    if (Operators.CompareString(dt.Rows[0]["BadDebts"].ToString(), "", false) != 0)
                    {
                        TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLIndOrHUF where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            i = 0;
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                DataRow dr = dtPL_BadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
                                dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
                                dr["ITRType"] = "ITR-3";
                                dtPL_BadD.Rows.Add(dr);
                            }
                        }
                    }
                    // Rows 83–85 hold BadDebts and the two bad-debt split columns.
                    sprPLAccount_Sheet1.Cells[83, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[84, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BaddebtsOthersmorethanRsonelakh"].ToString()));
                    // The bad-debt party table is cleared, then refilled only when row 84 holds a
                    // non-zero number. The test reads the Value of the cell just written as Text,
                    // not the query column, so it depends on that cell holding the parsed amount.
                    dtPL_OthBadD.Clear();
                    if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, colPL].Value)) != 0)
                    {
                        // These lines come from IT_TablePrint rows tagged 'PLBaddbts', filtered by
                        // assessee and the year string.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
                        dt1 = new DataTable();
                        dt1 = Connect.GetTable(TPITRMod1.strsql);
                        if (dt1.Rows.Count > 0)
                        {
                            for (intM = 0; intM <= System.Convert.ToInt16(dt1.Rows.Count - 1); intM = System.Convert.ToInt16(intM + 1))
                            {
                                // Columns shift when copied. Source Col3–Col7 land in Col2–Col6,
                                // and Col8 passes through TPITRMod1.EncodeState into Col7. Col9
                                // and Col10 go to Col8 and Col9, and source Col2 ends up in Col10.
                                // All values are copied as text, without Val.
                                DataRow dr = dtPL_OthBadD.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
                                dr["Col1"] = dt1.Rows[intM]["Col1"].ToString();
                                dr["Col2"] = dt1.Rows[intM]["Col3"].ToString();
                                dr["Col3"] = dt1.Rows[intM]["Col4"].ToString();
                                dr["Col4"] = dt1.Rows[intM]["Col5"].ToString();
                                dr["Col5"] = dt1.Rows[intM]["Col6"].ToString();
                                dr["Col6"] = dt1.Rows[intM]["Col7"].ToString();
                                dr["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
                                dr["Col8"] = dt1.Rows[intM]["Col9"].ToString();
                                dr["Col9"] = dt1.Rows[intM]["Col10"].ToString();
                                dr["Col10"] = dt1.Rows[intM]["Col2"].ToString();
                                dr["ITRType"] = "ITR-3";
                                dtPL_OthBadD.Rows.Add(dr);
                            }
                        }
                    }
                    // Rows 85–101: the remaining bad-debt split, provisions, interest,
                    // depreciation, tax provisions, balance brought forward and transfer to
                    // reserves.
                    sprPLAccount_Sheet1.Cells[85, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BaddebtsOtherslessthanRsonelakh"].ToString()));
                    sprPLAccount_Sheet1.Cells[87, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProvisionForBadDebts"].ToString()));
                    sprPLAccount_Sheet1.Cells[88, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()));
                    sprPLAccount_Sheet1.Cells[91, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["InterestAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[92, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["InterestOthers"].ToString()));
                    sprPLAccount_Sheet1.Cells[94, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["DepreciationAmount"].ToString()));
                    sprPLAccount_Sheet1.Cells[96, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProvisionForCurrentTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[97, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["ProfitForDeferredTax"].ToString()));
                    sprPLAccount_Sheet1.Cells[99, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["BalanceBFFromPreviousYear"].ToString()));
                    sprPLAccount_Sheet1.Cells[101, colPL].Text = Conversions.ToString(Conversion.Val(dt.Rows[0]["TransferToReserveSurplus"].ToString()));

                    // Summary rows: each cell's current Value, the book-account total from the
                    // loop above or 0, is added to the matching summed PL_ column and written back
                    // as Text. Example: row 104 holding 400000 from two 44AD rows, plus
                    // PL_44AD_acgr 100000, becomes '500000'.
                    sprPLAccount_Sheet1.Cells[104, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[104, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[105, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[105, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[106, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[106, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[109, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[109, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString()));
                    sprPLAccount_Sheet1.Cells[110, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[110, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString()));

                    // 44ADA rows 113–117 combine the same way. Row 116 got nothing from the
                    // book-account loop, so it ends up as just PL_44ADA_gr.
                    sprPLAccount_Sheet1.Cells[113, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[113, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[114, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[114, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString()));
                    sprPLAccount_Sheet1.Cells[115, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[115, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString()));
                    sprPLAccount_Sheet1.Cells[116, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[116, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[117, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[117, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString()));

                    // Rows 121–124 add the FinPLIndOrHUF receipts, gross profit and expense sums
                    // to the specified-business and non-44AD totals.
                    sprPLAccount_Sheet1.Cells[121, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[121, colPL].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString()));
                    sprPLAccount_Sheet1.Cells[122, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[122, colPL].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString()));
                    sprPLAccount_Sheet1.Cells[123, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[123, colPL].Value)) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString()));
                    sprPLAccount_Sheet1.Cells[124, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[124, colPL].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPY"].ToString()));

                    // Profession rows 128–131 add PL_profe_gr_ac, GrossReceiptsProfession,
                    // GrossProfitProfession and ExpencesPYProfession.
                    sprPLAccount_Sheet1.Cells[128, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[128, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString()));
                    sprPLAccount_Sheet1.Cells[129, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[129, colPL].Value)) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[130, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[130, colPL].Value)) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString()));
                    sprPLAccount_Sheet1.Cells[131, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[131, colPL].Value)) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString()));

                    // Speculation rows 135–137 add PL_spe_gr, PL_spe_profit and PL_spe_exp.
                    sprPLAccount_Sheet1.Cells[135, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[135, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString()));
                    sprPLAccount_Sheet1.Cells[136, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[136, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString()));
                    sprPLAccount_Sheet1.Cells[137, colPL].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[137, colPL].Value)) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString()));


                    // The three change handlers are called directly with null sender and event
                    // arguments once every cell has been written, so they must not rely on either
                    // argument. Manufacturing runs first, then trading, then the P&L sheet.
                    sprManu_Ac_Ind_Change(null, null);
                    sprTrading_Change(null, null);
                    sprPLAccount_Change(null, null);
                }
            }
            else
            {
                // With no FinPLIndOrHUF rows, the sheets keep their earlier cells apart from rows
                // 104–137. The same three handlers still run, in the same order.
                sprManu_Ac_Ind_Change(null, null);
                sprTrading_Change(null, null);
                sprPLAccount_Change(null, null);
            }
        }
    }
}
