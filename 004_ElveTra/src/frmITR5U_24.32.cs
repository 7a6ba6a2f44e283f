/*
 * Loads one assessee's figures into the value column of three spreadsheets on the form: sprManuAc,
 * sprTrading and sprPLAccount. It also rebuilds several detail DataTables that list the amounts
 * behind selected totals. FillSchedulePL first zeroes a block of sprPLAccount rows. It then adds
 * per-business figures from BookAccountDetails joined to BusinessProfessionDetails into those
 * rows, choosing the target rows by the Business text and, failing that, by AuditSection. If
 * FinPLFirm has rows for the assessee and TPITRMod1.strFY, it writes one row of summed columns
 * into fixed cells, adds the firm figures onto the accumulated rows and refills the detail tables.
 * Every query goes through the shared TPITRMod1.strsql, and the three sheet change handlers are
 * called at the end.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
	public partial class frmITR5U_24 : Form
	{
        /// <summary>
        /// Works in three stages against one value column. First it resets the running-total rows
        /// of sprPLAccount. Then it adds each business entry's figures into them. Finally, when
        /// FinPLFirm has data, it writes the firm totals, adds them onto the same rows and rebuilds
        /// the detail tables. The running totals are read back from the cells while adding, so the
        /// reset must come first and the firm-level additions must follow the loop. Both exits call
        /// the same three change handlers in the same order.
        /// </summary>
        private void FillSchedulePL()
        {
            // Column index used for every value written by this method. Descriptions for
            // detail-table rows are read instead from the Tag of column 5 on the matching sheet
            // row.
            short J = 6;
            // Rows 109 to 142, apart from a few rows between them, serve as running totals. The
            // loop below and the later FinPLFirm step both add onto whatever the cell already
            // holds. Zeroing them here makes a repeated call start from nothing instead of adding
            // to the previous load. Rows outside this block are not reset by this method; they are
            // overwritten only when FinPLFirm has data.
            this.sprPLAccount_Sheet1.Cells[109, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[110, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[111, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[112, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[114, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[115, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[116, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[118, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[119, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[120, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[121, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[122, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[123, (int)J].Value = 0;
            // Rows 125 to 130 and 132 to 137 are reset for the entries that fall through to the
            // AuditSection test.
            this.sprPLAccount_Sheet1.Cells[125, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[126, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[127, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[128, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[129, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[130, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[132, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[133, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[134, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[135, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[136, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[137, (int)J].Value = 0;
            // Rows 140 to 142 are reset here as well; only the FinPLFirm step writes to them later
            // in this method.
            this.sprPLAccount_Sheet1.Cells[140, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[141, (int)J].Value = 0;
            this.sprPLAccount_Sheet1.Cells[142, (int)J].Value = 0;

            // Joins each BookAccountDetails row to its BusinessProfessionDetails entry on
            // assessee, AY and A.SrNo = B.BussSrNo, so each result row is one business entry for
            // the current assessee and TPITRMod1.strAY. Business selects the branch in the loop.
            // AuditSection is consulted only for entries whose Business matches none of the named
            // values. The query text is kept in the shared TPITRMod1.strsql, which every later
            // query in this method overwrites.
            TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";

            // dt holds these rows only for the loop. It is reassigned to the FinPLFirm totals
            // further down, so nothing after the loop reads these rows.
            DataTable dt = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
            // Both the counter and the bound are short. With no rows the bound is -1 and the body
            // never runs, so the running-total rows stay at zero.
            for (short I = 0; I <= (short)(dt.Rows.Count - 1); I = (short)unchecked(I + 1))
            {
                // Upper-cased so the Business comparisons below ignore case. AuditSection, by
                // contrast, is compared as stored.
                string strbuss = Strings.UCase(dt.Rows[(int)I]["Business"].ToString());
                // Entries with this Business value feed rows 109 to 115. Every amount goes through
                // Conversion.Val, which returns 0 for empty or non-numeric text. A database null
                // reaches it as empty text through ToString, so a missing figure adds nothing
                // instead of throwing.
                if ((strbuss.CompareTo("44AD DETAILS") == 0))
                {
                    // Each addition reads the cell's current value back through Conversion.Val, so
                    // several matching entries sum into the same row. This depends on the zeroing
                    // at the top of the method.
                    this.sprPLAccount_Sheet1.Cells[109, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[109, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString());
                    this.sprPLAccount_Sheet1.Cells[110, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[110, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["CashRecp44AD"].ToString());

                    // Row 111 receives the larger of TotalTurnOver and GrossReceipts, less
                    // AccountGTO and CashRecp44AD. Example: TotalTurnOver 500000, GrossReceipts
                    // 600000, AccountGTO 200000 and CashRecp44AD 100000 add 600000 - 200000 -
                    // 100000 = 300000. When the two are equal the else branch runs and gives the
                    // same result.
                    if (Conversion.Val(dt.Rows[(int)I]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()))
                        this.sprPLAccount_Sheet1.Cells[111, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[111, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[(int)I]["CashRecp44AD"].ToString());
                    else
                        this.sprPLAccount_Sheet1.Cells[111, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[111, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[(int)I]["CashRecp44AD"].ToString());

                    // Adds the greater of Account6per and GTO6PerAbove to row 114. With 12000 and
                    // 15000 the row grows by 15000. A tie goes to the else branch, which adds the
                    // same amount.
                    if (Conversion.Val(dt.Rows[(int)I]["Account6per"].ToString()) > Conversion.Val(dt.Rows[(int)I]["GTO6PerAbove"].ToString()))
                    {
                        this.sprPLAccount_Sheet1.Cells[114, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[114, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["Account6per"].ToString());
                    }
                    else
                    {
                        this.sprPLAccount_Sheet1.Cells[114, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[114, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GTO6PerAbove"].ToString());
                    }

                    // Same rule for row 115, comparing DeemedProfit with GTO8PerAbove. With 40000
                    // against 32000 the row grows by 40000.
                    if (Conversion.Val(dt.Rows[(int)I]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[(int)I]["GTO8PerAbove"].ToString()))
                    {
                        this.sprPLAccount_Sheet1.Cells[115, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[115, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["DeemedProfit"].ToString());
                    }
                    else
                    {
                        this.sprPLAccount_Sheet1.Cells[115, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[115, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GTO8PerAbove"].ToString());
                    }

                    }
                else if ((strbuss.CompareTo("44ADA DETAILS") == 0))
                {
                    // Entries with this Business value feed rows 118 to 122, mirroring the branch
                    // above but with CashRecp44ADA as the cash figure. Row 121 is not touched in
                    // this loop; it gets only the firm-level amount added later.
                    this.sprPLAccount_Sheet1.Cells[118, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[118, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString());
                    this.sprPLAccount_Sheet1.Cells[119, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[119, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["CashRecp44ADA"].ToString());

                    // Row 120 mirrors row 111: the larger of TotalTurnOver and GrossReceipts,
                    // minus AccountGTO and CashRecp44ADA. Example: TotalTurnOver 900000,
                    // GrossReceipts 700000, AccountGTO 300000 and CashRecp44ADA 150000 add 900000
                    // - 300000 - 150000 = 450000.
                    if (Conversion.Val(dt.Rows[(int)I]["TotalTurnOver"].ToString()) < Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()))
                        this.sprPLAccount_Sheet1.Cells[120, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[120, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[(int)I]["CashRecp44ADA"].ToString());
                    else
                        this.sprPLAccount_Sheet1.Cells[120, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[120, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["TotalTurnOver"].ToString()) - Conversion.Val(dt.Rows[(int)I]["AccountGTO"].ToString()) - Conversion.Val(dt.Rows[(int)I]["CashRecp44ADA"].ToString());

                    // Row 122 takes the greater of DeemedProfit and NetProfit44AD from the same
                    // row. The read on the next line spells the column Deemedprofit. ADO.NET
                    // column lookup by name falls back to a case-insensitive match, so it resolves
                    // to the DeemedProfit column of the query.
                    if (Conversion.Val(dt.Rows[(int)I]["DeemedProfit"].ToString()) > Conversion.Val(dt.Rows[(int)I]["NetProfit44AD"].ToString()))
                        this.sprPLAccount_Sheet1.Cells[122, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[122, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["Deemedprofit"].ToString());
                    else
                        this.sprPLAccount_Sheet1.Cells[122, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[122, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["NetProfit44AD"].ToString());


                } else if ((strbuss.CompareTo("44AE DETAILS") == 0))
                {

                }
                else
                {
                    // Reached only for Business values other than the three named ones. The empty
                    // branch for the third name keeps those entries out of here, so they add
                    // nothing at all. AuditSection is not upper-cased, so it must match the stored
                    // text exactly, including case. Any other AuditSection value adds nothing.
                    string strAuderSec = dt.Rows[(int)I]["AuditSection"].ToString();
                    if ((strAuderSec.CompareTo("Business not u/s 44AD") == 0))
                    {                   
                        // For each entry, rows 126 to 129 collect the GrossReceiptsacPayee amount,
                        // the rest of GrossReceipts, GrossProfit and Expences. Example:
                        // GrossReceipts 800000 with GrossReceiptsacPayee 500000 puts 500000 in row
                        // 126 and 300000 in row 127.
                        this.sprPLAccount_Sheet1.Cells[126, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[126, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceiptsacPayee"].ToString());
                        this.sprPLAccount_Sheet1.Cells[127, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[127, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[(int)I]["GrossReceiptsacPayee"].ToString());
                        this.sprPLAccount_Sheet1.Cells[128, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[128, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossProfit"].ToString());
                        this.sprPLAccount_Sheet1.Cells[129, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[129, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["Expences"].ToString());
                    }
                    else if ((strAuderSec.CompareTo("Profession not u/s 44ADA") == 0))
                    {
                        // Same split as the business case above, written to rows 133 to 136.
                        this.sprPLAccount_Sheet1.Cells[133, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[133, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceiptsacPayee"].ToString());
                        this.sprPLAccount_Sheet1.Cells[134, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[134, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossReceipts"].ToString()) - Conversion.Val(dt.Rows[(int)I]["GrossReceiptsacPayee"].ToString());
                        this.sprPLAccount_Sheet1.Cells[135, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[135, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["GrossProfit"].ToString());
                        this.sprPLAccount_Sheet1.Cells[136, (int)J].Value = Conversion.Val(this.sprPLAccount_Sheet1.Cells[136, (int)J].Value) + Conversion.Val(dt.Rows[(int)I]["Expences"].ToString());
                    }
                }
            }

            // Counts FinPLFirm rows for the assessee and TPITRMod1.strFY. The count decides
            // whether the sheets are filled from the firm totals or whether only the change
            // handlers run.
            TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "'";
            // The scalar is turned into text, parsed by Conversion.Val and rounded before the
            // comparison. Any positive count therefore takes the firm-data path, and an empty
            // result counts as 0.
            if (Math.Round(Conversion.Val(DITORSDLL.Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())) > 0)
            {
                // One aggregate query sums every FinPLFirm column for the assessee and year, so
                // several business rows collapse into one set of totals. An aggregate without
                // GROUP BY returns a single row. A column whose values are all null sums to null,
                // which reaches Conversion.Val as empty text and becomes 0.
                TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS,SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund,SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp,SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossExpenses) AS GrossExpenses,sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, sum(ExpencesPYProfession) as ExpencesPYProfession,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " AND FY='" + TPITRMod1.strFY.ToString() + "'";
                 // dt now holds the single row of totals. Every read below uses dt.Rows[0] by
                 // column alias, so an alias renamed in the query must be renamed at each of its
                 // reads too.
                 dt = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                if (dt.Rows.Count > 0)
                {
                        // Fills the sprManuAc value column with the summed opening stock, manu_
                        // purchase and expense columns, and closing stock. Rows not listed here,
                        // such as 3, 6, 10, 11 and 18 to 20, are not written by this method.
                        this.sprManuAc_Sheet1.Cells[1, (int)J].Value = Conversion.Val(dt.Rows[0]["RawMaterialOS"].ToString().ToString());
                        this.sprManuAc_Sheet1.Cells[2, (int)J].Value = Conversion.Val(dt.Rows[0]["WorkInProgressOS"].ToString());
                        this.sprManuAc_Sheet1.Cells[4, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_Purchase"].ToString());
                        this.sprManuAc_Sheet1.Cells[5, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_DirectWages"].ToString());
                        this.sprManuAc_Sheet1.Cells[7, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_Carriageinward"].ToString());
                        this.sprManuAc_Sheet1.Cells[8, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_Power"].ToString());
                        this.sprManuAc_Sheet1.Cells[9, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_OtherDirect"].ToString());


                        this.sprManuAc_Sheet1.Cells[12, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_Indirectwages"].ToString());
                        this.sprManuAc_Sheet1.Cells[13, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_FactoryRent"].ToString());
                        this.sprManuAc_Sheet1.Cells[14, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_FactoryInsu"].ToString());
                        this.sprManuAc_Sheet1.Cells[15, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_FactoryFuel"].ToString());
                        this.sprManuAc_Sheet1.Cells[16, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_FactoryGen"].ToString());
                        this.sprManuAc_Sheet1.Cells[17, (int)J].Value = Conversion.Val(dt.Rows[0]["manu_Depreciation"].ToString());
                        this.sprManuAc_Sheet1.Cells[21, (int)J].Value = Conversion.Val(dt.Rows[0]["RawMaterialCS"].ToString());
                        this.sprManuAc_Sheet1.Cells[22, (int)J].Value = Conversion.Val(dt.Rows[0]["WorkInProgressCS"].ToString());
                    
                    // sprTrading rows 2 to 4 take SaleOfGoods, SaleOfService and
                    // OtherOperatingRevenue. Row 4's total also gates the detail lookup below.
                    this.sprTrading_Sheet1.Cells[2, (int)J].Value = Conversion.Val(dt.Rows[0]["SaleOfGoods"].ToString());
                    this.sprTrading_Sheet1.Cells[3, (int)J].Value = Conversion.Val(dt.Rows[0]["SaleOfService"].ToString());
                    this.sprTrading_Sheet1.Cells[4, (int)J].Value = Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString());
                    // Cleared before the optional refill so a repeated call does not append a
                    // second copy of the detail rows. If the total is zero, the table stays empty.
                    this.dtPL_TR_OOR.Clear();
                    if (Conversion.Val(dt.Rows[0]["OtherOperatingRevenue"].ToString()) != 0.0)
                    {

                            // Fetches the individual amounts behind the OtherOperatingRevenue
                            // total from FinAmountDetails. They are matched by Header text and
                            // limited to business names that appear in FinPLFirm for the same
                            // assessee and year. The Header string must match the stored value
                            // exactly for any rows to come back.
                            TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                            this.dt1 = new DataTable();
                            this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                            // When the lookup returns nothing, the table stays empty even though
                            // the sheet total is non-zero.
                            if ((this.dt1.Rows.Count > 0))
                            {
                                this.i = 0;
                                DataRow dtRow;
                                short loopTo10 = (short)(this.dt1.Rows.Count - 1);
                                // intM is a form field reused as the counter by every detail loop
                                // in this method and stepped as a short. Each pass copies one
                                // FinAmountDetails row.
                                for (this.intM = 0; this.intM <= loopTo10; intM = (short)unchecked(intM + 1))
                                {
                                    // Each detail row records the assessee, TPITRMod1.strAY and
                                    // the fixed ITRType text. Its Description comes from the Tag
                                    // of column 5 on sprTrading row 4. Discription, spelled as in
                                    // the table, goes to Col1, and the amount, parsed through
                                    // Conversion.Val, goes to Col2.
                                    dtRow = this.dtPL_TR_OOR.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    dtRow["Description"] = this.sprTrading_Sheet1.Cells[4, 5].Tag;
                                    dtRow["Col1"] = this.dt1.Rows[this.intM]["Discription"].ToString();
                                    dtRow["Col2"] = Conversion.Val(this.dt1.Rows[this.intM]["Amount"].ToString());
                                    dtRow["ITRType"] = "ITR-5";
                                    this.dtPL_TR_OOR.Rows.Add(dtRow);
                                }
                            }

                     }

                        // Row 6 takes GrossProfession. Rows 8 to 15 take the sales-side taxes,
                        // including the four GST columns, ending with AnyOtherTax.
                        this.sprTrading_Sheet1.Cells[6, (int)J].Value = Conversion.Val(dt.Rows[0]["GrossProfession"].ToString());

                        this.sprTrading_Sheet1.Cells[8, (int)J].Value = Conversion.Val(dt.Rows[0]["UnionExciseDuty"].ToString());
                        this.sprTrading_Sheet1.Cells[9, (int)J].Value = Conversion.Val(dt.Rows[0]["ServiceTax"].ToString());
                        this.sprTrading_Sheet1.Cells[10, (int)J].Value = Conversion.Val(dt.Rows[0]["VATSalesTax"].ToString());
                        this.sprTrading_Sheet1.Cells[11, (int)J].Value = Conversion.Val(dt.Rows[0]["CGST"].ToString());
                        this.sprTrading_Sheet1.Cells[12, (int)J].Value = Conversion.Val(dt.Rows[0]["SGST"].ToString());
                        this.sprTrading_Sheet1.Cells[13, (int)J].Value = Conversion.Val(dt.Rows[0]["IGST"].ToString());
                        this.sprTrading_Sheet1.Cells[14, (int)J].Value = Conversion.Val(dt.Rows[0]["UGST"].ToString());
                        this.sprTrading_Sheet1.Cells[15, (int)J].Value = Conversion.Val(dt.Rows[0]["AnyOtherTax"].ToString());



                        // Row 18 takes FinishedGoodsCS, row 20 FinishedGoodsOS and row 21
                        // Purchases. Rows 23 to 25 then hold the tra_ expenses, and row 25 drives
                        // the detail lookup that follows.
                        this.sprTrading_Sheet1.Cells[18, (int)J].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsCS"].ToString());
                        this.sprTrading_Sheet1.Cells[20, (int)J].Value = Conversion.Val(dt.Rows[0]["FinishedGoodsOS"].ToString());
                        this.sprTrading_Sheet1.Cells[21, (int)J].Value = Conversion.Val(dt.Rows[0]["Purchases"].ToString());

                        this.sprTrading_Sheet1.Cells[23, (int)J].Value = Conversion.Val(dt.Rows[0]["tra_Carriageinward"].ToString());
                        this.sprTrading_Sheet1.Cells[24, (int)J].Value = Conversion.Val(dt.Rows[0]["tra_power"].ToString());
                        this.sprTrading_Sheet1.Cells[25, (int)J].Value = Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString());
                     // Same clear-then-refill pattern as dtPL_TR_OOR, gated on tra_otherExpe being
                     // non-zero. Descriptions come from sprTrading row 25, column 5.
                     dtPL_TR_ODE.Clear();
                        if (Conversion.Val(dt.Rows[0]["tra_otherExpe"].ToString()) != 0.0)
                        {

                            // Header 'Other direct expenses-Trading' selects the FinAmountDetails
                            // rows behind the tra_otherExpe total. The same business-name
                            // restriction applies as for operating revenue.
                            TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                            this.dt1 = new DataTable();
                            this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                            if ((this.dt1.Rows.Count > 0))
                            {
                                this.i = 0;
                                DataRow dtRow;
                                short loopTo11 = (short)(this.dt1.Rows.Count - 1);
                                for (this.intM = 0; this.intM <= loopTo11; intM = (short)unchecked(intM + 1))
                                {
                                    dtRow = this.dtPL_TR_ODE.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    dtRow["Description"] = this.sprTrading_Sheet1.Cells[25, 5].Tag;
                                    dtRow["Col1"] = this.dt1.Rows[this.intM]["Discription"].ToString();
                                    dtRow["Col2"] = Conversion.Val(this.dt1.Rows[this.intM]["Amount"].ToString());
                                    dtRow["ITRType"] = "ITR-5";
                                    this.dtPL_TR_ODE.Rows.Add(dtRow);
                                }
                            }

                        }

                        // Purchase-side duties and taxes fill rows 28 to 38, including the four
                        // GST-on-purchase columns.
                        this.sprTrading_Sheet1.Cells[28, (int)J].Value = Conversion.Val(dt.Rows[0]["CustomDuty"].ToString());
                        this.sprTrading_Sheet1.Cells[29, (int)J].Value = Conversion.Val(dt.Rows[0]["CounterVailingDuty"].ToString());
                        this.sprTrading_Sheet1.Cells[30, (int)J].Value = Conversion.Val(dt.Rows[0]["SplAdditionalDuty"].ToString());
                        this.sprTrading_Sheet1.Cells[31, (int)J].Value = Conversion.Val(dt.Rows[0]["UnionExciseDutyDT"].ToString());
                        this.sprTrading_Sheet1.Cells[32, (int)J].Value = Conversion.Val(dt.Rows[0]["ServiceTaxDT"].ToString());
                        this.sprTrading_Sheet1.Cells[33, (int)J].Value = Conversion.Val(dt.Rows[0]["VatSalesTaxDT"].ToString());
                        this.sprTrading_Sheet1.Cells[34, (int)J].Value = Conversion.Val(dt.Rows[0]["CGSTOnPurchase"].ToString());
                        this.sprTrading_Sheet1.Cells[35, (int)J].Value = Conversion.Val(dt.Rows[0]["SGSTOnPurchase"].ToString());
                        this.sprTrading_Sheet1.Cells[36, (int)J].Value = Conversion.Val(dt.Rows[0]["IGSTOnPurchase"].ToString());
                        this.sprTrading_Sheet1.Cells[37, (int)J].Value = Conversion.Val(dt.Rows[0]["UGSTOnPurchase"].ToString());
                        this.sprTrading_Sheet1.Cells[38, (int)J].Value = Conversion.Val(dt.Rows[0]["AnyOtherTaxDT"].ToString());



                        // The intraday turnover and income totals go to rows 42 and 43.
                        this.sprTrading_Sheet1.Cells[42, (int)J].Value = Conversion.Val(dt.Rows[0]["IntraDayTurnover"].ToString());
                        this.sprTrading_Sheet1.Cells[43, (int)J].Value = Conversion.Val(dt.Rows[0]["IntraDayIncome"].ToString());

                        // From here most sprPLAccount rows are written through Text as the string
                        // form of the parsed number. For example, a summed value of 12500.00 is
                        // parsed to 12500 and shown as "12500".
                        this.sprPLAccount_Sheet1.Cells[2, (int)J].Text = Conversion.Val(dt.Rows[0]["RentOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[3, (int)J].Text = Conversion.Val(dt.Rows[0]["CommissionOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[4, (int)J].Text = Conversion.Val(dt.Rows[0]["DividendOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[5, (int)J].Text = Conversion.Val(dt.Rows[0]["InterestOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[6, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnFixdAssetOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[7, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[8, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[9, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnCurrFluctationOI"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[10, (int)J].Text = Conversion.Val(dt.Rows[0]["Inv_FMV"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[11, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnAgriIncome"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[12, (int)J].Text = Conversion.Val(dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString()).ToString();
                    // Unlike the trading gates, this one tests whether the summed column came back
                    // as non-empty text rather than non-zero. A total of 0 therefore still runs
                    // the FinAmountDetails lookup; only an all-null sum, whose text is empty,
                    // skips it.
                    this.dtPL_AOI.Clear();
                    if (dt.Rows[0]["ProfitOnAnyOtherIncome"].ToString().CompareTo("") != 0)
                    {

                            // Header 'Any other income-PL Account' selects the detail rows.
                            // Descriptions come from sprPLAccount row 12, column 5, the row that
                            // holds ProfitOnAnyOtherIncome.
                            TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                            this.dt1 = new DataTable();
                            this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                            if ((this.dt1.Rows.Count > 0))
                            {
                                this.i = 0;
                                DataRow dtRow;
                                short loopTo12 = (short)(this.dt1.Rows.Count - 1);
                                for (this.intM = 0; this.intM <= loopTo12; intM = (short)unchecked(intM + 1))
                                {
                                    dtRow = this.dtPL_AOI.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    dtRow["Description"] = this.sprPLAccount_Sheet1.Cells[12, 5].Tag;
                                    dtRow["Col1"] = this.dt1.Rows[this.intM]["Discription"].ToString();
                                    dtRow["Col2"] = Conversion.Val(this.dt1.Rows[this.intM]["Amount"].ToString());
                                    dtRow["ITRType"] = "ITR-5";
                                    this.dtPL_AOI.Rows.Add(dtRow);
                                }
                            }
                       }

                    // Expense rows 15 to 31 each copy one summed column; row 21 is not written
                    // here.
                    this.sprPLAccount_Sheet1.Cells[15, (int)J].Text = Conversion.Val(dt.Rows[0]["Freight"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[16, (int)J].Text = Conversion.Val(dt.Rows[0]["ConsumptionToStores"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[17, (int)J].Text = Conversion.Val(dt.Rows[0]["PowerAndFuels"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[18, (int)J].Text = Conversion.Val(dt.Rows[0]["Rent"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[19, (int)J].Text = Conversion.Val(dt.Rows[0]["RepairToBuilding"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[20, (int)J].Text = Conversion.Val(dt.Rows[0]["RepairToMachinery"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[22, (int)J].Text = Conversion.Val(dt.Rows[0]["SalariesAndWages"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[23, (int)J].Text = Conversion.Val(dt.Rows[0]["Bonus"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[24, (int)J].Text = Conversion.Val(dt.Rows[0]["ReimbursementOfMedicalExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[25, (int)J].Text = Conversion.Val(dt.Rows[0]["LeaveEncashment"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[26, (int)J].Text = Conversion.Val(dt.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[27, (int)J].Text = Conversion.Val(dt.Rows[0]["ContSupernnuationFund"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[28, (int)J].Text = Conversion.Val(dt.Rows[0]["ContProvidentFund"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[29, (int)J].Text = Conversion.Val(dt.Rows[0]["ContGratuityFund"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[30, (int)J].Text = Conversion.Val(dt.Rows[0]["ContOtherFund"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[31, (int)J].Text = Conversion.Val(dt.Rows[0]["AnyOtherBenefitToEmp"].ToString()).ToString();
                    // Row 34 receives the raw text of WhetherCompesionatAmtPaid, without
                    // Conversion.Val. Row 33 shows Yes or No derived from it: a sum of 2500 gives
                    // Yes, while 0 or an all-null empty sum gives No.
                    this.sprPLAccount_Sheet1.Cells[34, (int)J].Text = dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
                    if (Conversion.Val(dt.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0)
                    {
                        this.sprPLAccount_Sheet1.Cells[33, (int)J].Text = "Yes";
                    }
                    else
                    {
                        this.sprPLAccount_Sheet1.Cells[33, (int)J].Text = "No";
                    }

                    // Rows 36 to 69 take the insurance, staff, promotion, commission, royalty,
                    // consultancy, travel and related columns one to one. The rows skipped between
                    // them are not written here.
                    this.sprPLAccount_Sheet1.Cells[36, (int)J].Text = Conversion.Val(dt.Rows[0]["MedicalInsurance"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[37, (int)J].Text = Conversion.Val(dt.Rows[0]["LifeInsurance"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[38, (int)J].Text = Conversion.Val(dt.Rows[0]["KeymanInsurance"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[39, (int)J].Text = Conversion.Val(dt.Rows[0]["OtherInsurance"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[41, (int)J].Text = Conversion.Val(dt.Rows[0]["WorkMenStaffExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[42, (int)J].Text = Conversion.Val(dt.Rows[0]["Entertainment"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[43, (int)J].Text = Conversion.Val(dt.Rows[0]["Hospitality"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[44, (int)J].Text = Conversion.Val(dt.Rows[0]["Conference"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[45, (int)J].Text = Conversion.Val(dt.Rows[0]["SalesPromotion"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[46, (int)J].Text = Conversion.Val(dt.Rows[0]["Advertisement"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[48, (int)J].Text = Conversion.Val(dt.Rows[0]["CommissionForeignComp"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[49, (int)J].Text = Conversion.Val(dt.Rows[0]["CommissionOther"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[52, (int)J].Text = Conversion.Val(dt.Rows[0]["RoyaltyForeignComp"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[53, (int)J].Text = Conversion.Val(dt.Rows[0]["RoyaltyOther"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[56, (int)J].Text = Conversion.Val(dt.Rows[0]["ConsultForeignComp"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[57, (int)J].Text = Conversion.Val(dt.Rows[0]["ConsultOther"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[59, (int)J].Text = Conversion.Val(dt.Rows[0]["HotelLodging"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[60, (int)J].Text = Conversion.Val(dt.Rows[0]["TravellingExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[61, (int)J].Text = Conversion.Val(dt.Rows[0]["ForeignTravellingExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[62, (int)J].Text = Conversion.Val(dt.Rows[0]["ConveyanceExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[63, (int)J].Text = Conversion.Val(dt.Rows[0]["TelephoneExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[64, (int)J].Text = Conversion.Val(dt.Rows[0]["GuestHouseExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[65, (int)J].Text = Conversion.Val(dt.Rows[0]["ClubExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[66, (int)J].Text = Conversion.Val(dt.Rows[0]["FestivalExpense"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[67, (int)J].Text = Conversion.Val(dt.Rows[0]["Scholarship"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[68, (int)J].Text = Conversion.Val(dt.Rows[0]["Gift"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[69, (int)J].Text = Conversion.Val(dt.Rows[0]["Donation"].ToString()).ToString();
                    // Rows 71 to 79 take the expense-side tax and cess columns, including CGSTPaid
                    // to UGSTPaid in rows 75 to 78, with AnyOtherCessGT last.
                    this.sprPLAccount_Sheet1.Cells[71, (int)J].Text = Conversion.Val(dt.Rows[0]["UnionExciseDutyGT"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[72, (int)J].Text = Conversion.Val(dt.Rows[0]["ServiceTaxGT"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[73, (int)J].Text = Conversion.Val(dt.Rows[0]["VatSalesGT"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[74, (int)J].Text = Conversion.Val(dt.Rows[0]["CessGT"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[75, (int)J].Text = Conversion.Val(dt.Rows[0]["CGSTPaid"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[76, (int)J].Text = Conversion.Val(dt.Rows[0]["SGSTPaid"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[77, (int)J].Text = Conversion.Val(dt.Rows[0]["IGSTPaid"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[78, (int)J].Text = Conversion.Val(dt.Rows[0]["UGSTPaid"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[79, (int)J].Text = Conversion.Val(dt.Rows[0]["AnyOtherCessGT"].ToString()).ToString();

                    this.sprPLAccount_Sheet1.Cells[81, (int)J].Text = Conversion.Val(dt.Rows[0]["AuditFee"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[82, (int)J].Text = Conversion.Val(dt.Rows[0]["SalaryRenumeration"].ToString()).ToString();
                    // Cleared and refilled like dtPL_AOI, gated on OtherExpenses being non-empty
                    // text.
                    this.dtPL_OthEx.Clear();
                    if (dt.Rows[0]["OtherExpenses"].ToString().CompareTo("") != 0)
                    {

                            // The Header text 'Other Expences-PL Account' must match the stored
                            // value, spelling included, for detail rows to be found.
                            TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                            this.dt1 = new DataTable();
                            this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                            if ((this.dt1.Rows.Count > 0))
                            {
                                this.i = 0;
                                DataRow dtRow;
                                short loopTo13 = (short)(this.dt1.Rows.Count - 1);
                                for (this.intM = 0; this.intM <= loopTo13; intM = (short)unchecked(intM + 1))
                                {
                                    dtRow = this.dtPL_OthEx.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    // Descriptions come from row 83, column 5. The OtherExpenses
                                    // total is written to row 83's value column only after this
                                    // block, and that write does not affect the Tag read here.
                                    dtRow["Description"] = this.sprPLAccount_Sheet1.Cells[83, 5].Tag;
                                    dtRow["Col1"] = this.dt1.Rows[this.intM]["Discription"].ToString();
                                    dtRow["Col2"] = Conversion.Val(this.dt1.Rows[this.intM]["Amount"].ToString());
                                    dtRow["ITRType"] = "ITR-5";
                                    this.dtPL_OthEx.Rows.Add(dtRow);
                                }
                            }
                        }

                    this.sprPLAccount_Sheet1.Cells[83, (int)J].Text = Conversion.Val(dt.Rows[0]["OtherExpenses"].ToString()).ToString();
                    // Bad debts use the same non-empty gate and FinAmountDetails lookup, with
                    // Header 'Bad debts-PL Account' and descriptions from row 84.
                    this.dtPL_BadD.Clear();
                    if (dt.Rows[0]["BadDebts"].ToString().CompareTo("") != 0)
                    {

                            TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY.ToString() + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY.ToString() + "')";
                            this.dt1 = new DataTable();
                            this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                            if ((this.dt1.Rows.Count > 0))
                            {
                                this.i = 0;
                                DataRow dtRow;
                                short loopTo14 = (short)(this.dt1.Rows.Count - 1);
                                for (this.intM = 0; this.intM <= loopTo14; intM = (short)unchecked(intM + 1))
                                {
                                    dtRow = this.dtPL_BadD.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    dtRow["Description"] = this.sprPLAccount_Sheet1.Cells[84, 5].Tag;
                                    dtRow["Col1"] = this.dt1.Rows[this.intM]["Discription"].ToString();
                                    dtRow["Col2"] = Conversion.Val(this.dt1.Rows[this.intM]["Amount"].ToString());
                                    dtRow["ITRType"] = "ITR-5";
                                    this.dtPL_BadD.Rows.Add(dtRow);
                                }
                            }

                        }

                    this.sprPLAccount_Sheet1.Cells[84, (int)J].Text = Conversion.Val(dt.Rows[0]["BadDebts"].ToString()).ToString();
                    // Row 85 is written before the test below reads it back. The detail lookup
                    // depends on this line coming first; moved later, the test would read the
                    // cell's previous contents.
                    this.sprPLAccount_Sheet1.Cells[85, (int)J].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhMore"].ToString()).ToString();
                    // dtPL_OthBadD is always cleared but is filled only when row 85 parses to a
                    // non-zero number.
                    this.dtPL_OthBadD.Clear();
                    if (Conversion.Val(this.sprPLAccount_Sheet1.Cells[85, (int)J].Value) != 0.0)
                    {
                        // Reads detail rows from IT_TablePrint for the assessee whose Description
                        // is PLBaddbts, filtering its AY column by TPITRMod1.strFY.
                        TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
                        this.dt1 = new DataTable();
                        this.dt1 = DITORSDLL.Connect.GetTable(TPITRMod1.strsql);
                        if ((this.dt1.Rows.Count > 0))
                        {
                            DataRow dtRow;
                            short loopTo15 = (short)(this.dt1.Rows.Count - 1);
                            for (this.intM = 0; this.intM <= loopTo15; intM = (short)unchecked(intM + 1))
                            {
                                // Columns shift on copy. Col1 stays Col1, and source Col3 to Col7
                                // become Col2 to Col6. Source Col8 becomes Col7 after
                                // TPITRMod1.EncodeState. Col9 and Col10 move down one place, and
                                // source Col2 ends up in Col10. All values are copied as text,
                                // without Conversion.Val.
                                dtRow = this.dtPL_OthBadD.NewRow();
                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = this.sprPLAccount_Sheet1.Cells[85, 5].Tag;
                                dtRow["Col1"] = this.dt1.Rows[this.intM]["Col1"].ToString();
                                dtRow["Col2"] = this.dt1.Rows[this.intM]["Col3"].ToString();
                                dtRow["Col3"] = this.dt1.Rows[this.intM]["Col4"].ToString();
                                dtRow["Col4"] = this.dt1.Rows[this.intM]["Col5"].ToString();
                                dtRow["Col5"] = this.dt1.Rows[this.intM]["Col6"].ToString();
                                dtRow["Col6"] = this.dt1.Rows[this.intM]["Col7"].ToString();
                                dtRow["Col7"] = TPITRMod1.EncodeState(this.dt1.Rows[this.intM]["Col8"].ToString());
                                dtRow["Col8"] = this.dt1.Rows[this.intM]["Col9"].ToString();
                                dtRow["Col9"] = this.dt1.Rows[this.intM]["Col10"].ToString();
                                dtRow["Col10"] = this.dt1.Rows[this.intM]["Col2"].ToString();
                                dtRow["ITRType"] = "ITR-5";
                                this.dtPL_OthBadD.Rows.Add(dtRow);
                            }
                        }
                    }

                    // The remaining bad-debt and provision rows are 86, 88 and 89.
                    this.sprPLAccount_Sheet1.Cells[86, (int)J].Text = Conversion.Val(dt.Rows[0]["BadDebtOneLakhLess"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[88, (int)J].Text = Conversion.Val(dt.Rows[0]["ProvisoForDoubtfulDebt"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[89, (int)J].Text = Conversion.Val(dt.Rows[0]["OtherProvision"].ToString()).ToString();

                    // Interest rows 93, 94, 96 and 97 are set through Value as doubles, not
                    // through Text like the rows around them.
                    this.sprPLAccount_Sheet1.Cells[93, (int)J].Value = Conversion.Val(dt.Rows[0]["InterestForeignComp"].ToString());
                    this.sprPLAccount_Sheet1.Cells[94, (int)J].Value = Conversion.Val(dt.Rows[0]["InterstOthers"].ToString());

                    this.sprPLAccount_Sheet1.Cells[96, (int)J].Value = Conversion.Val(dt.Rows[0]["InterestAmountInindia"].ToString());
                    this.sprPLAccount_Sheet1.Cells[97, (int)J].Value = Conversion.Val(dt.Rows[0]["InterestOthersInIndia"].ToString());

                    // Depreciation, CurrentTaxProvision, DeferredTaxProvision,
                    // BFLossesFrmPreviousYr and ReservedAndSurplus go to rows 99, 101, 102, 104
                    // and 106.
                    this.sprPLAccount_Sheet1.Cells[99, (int)J].Text = Conversion.Val(dt.Rows[0]["Depreciation"].ToString()).ToString();

                    this.sprPLAccount_Sheet1.Cells[101, (int)J].Text = Conversion.Val(dt.Rows[0]["CurrentTaxProvision"].ToString()).ToString();
                    this.sprPLAccount_Sheet1.Cells[102, (int)J].Text = Conversion.Val(dt.Rows[0]["DeferredTaxProvision"].ToString()).ToString();

                    this.sprPLAccount_Sheet1.Cells[104, (int)J].Text = Conversion.Val(dt.Rows[0]["BFLossesFrmPreviousYr"].ToString()).ToString();

                    this.sprPLAccount_Sheet1.Cells[106, (int)J].Text = Conversion.Val(dt.Rows[0]["ReservedAndSurplus"].ToString()).ToString();

                    // Adds the firm-level figures onto the totals the loop built, reading Value
                    // and writing the sum back as Text. Example: if the loop left 200000 in row
                    // 109 and PL_44AD_acgr sums to 50000, row 109 shows 250000. Rows 109 to 115
                    // take the PL_44AD_ columns.
                    this.sprPLAccount_Sheet1.Cells[109, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[109, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_acgr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[110, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[110, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_Cash"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[111, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[111, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_othgr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[114, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[114, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_6per"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[115, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[115, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44AD_8per"].ToString())).ToString();

                    // Rows 118 to 122 add the PL_44ADA_ columns. Row 121 ends up holding only
                    // PL_44ADA_gr, since the loop leaves it at zero.
                    this.sprPLAccount_Sheet1.Cells[118, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[118, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_acgr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[119, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[119, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_Cash"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[120, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[120, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_othgr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[121, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[121, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA_gr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[122, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[122, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_44ADA"].ToString())).ToString();

                    // Rows 126 to 129 add the firm's GrossReceiptsAcc, GrossReceiptsOth,
                    // GrossProfit and GrossExpenses on top of the per-entry business amounts.
                    this.sprPLAccount_Sheet1.Cells[126, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[126, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsAcc"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[127, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[127, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsOth"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[128, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[128, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossProfit"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[129, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[129, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossExpenses"].ToString())).ToString();

                    // Rows 133 to 136 do the same with the profession columns, including
                    // PL_profe_gr_ac and ExpencesPYProfession.
                    this.sprPLAccount_Sheet1.Cells[133, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[133, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_profe_gr_ac"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[134, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[134, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossReceiptsProfession"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[135, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[135, (int)J].Value) + Conversion.Val(dt.Rows[0]["GrossProfitProfession"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[136, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[136, (int)J].Value) + Conversion.Val(dt.Rows[0]["ExpencesPYProfession"].ToString())).ToString();

                    // Rows 141 to 143 add the PL_spe_ columns onto whatever those cells already
                    // hold.
                    this.sprPLAccount_Sheet1.Cells[141, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[141, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_spe_gr"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[142, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[142, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_spe_profit"].ToString())).ToString();
                    this.sprPLAccount_Sheet1.Cells[143, (int)J].Text = (Conversion.Val(this.sprPLAccount_Sheet1.Cells[143, (int)J].Value) + Conversion.Val(dt.Rows[0]["PL_spe_exp"].ToString())).ToString();
                    // The three change handlers are called directly with a null sender and null
                    // arguments, only after every cell and detail table above has been written.
                    // Any handler code that uses its parameters must allow for null here.
                    this.sprManu_Ac_Ind_Change(null, null);
                    this.sprTrading_Change(null, null);
                    this.sprPLAccount_Change(null, null);
                }
            }
            else
            {
                // With no FinPLFirm rows, only the running totals from the business-entry loop
                // have been set in this call. The same handlers still run, in the same order.
                this.sprManu_Ac_Ind_Change(null, null);
                this.sprTrading_Change(null, null);
                this.sprPLAccount_Change(null, null);
            }
        }
	}
}
