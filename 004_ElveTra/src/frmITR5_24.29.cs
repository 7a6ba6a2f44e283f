/*
 * Fills three spreadsheet grids on the form (manufacturing, trading and profit-and-loss sheets)
 * for the assessee and year held in TPITRMod1, writing every value into column 6. It first zeroes
 * a block of P&L summary rows. It then adds per-business presumptive and non-presumptive figures
 * from a book-account query into that block. Next it counts FinPLFirm rows for the financial year;
 * with none, it calls the three sheet change handlers and stops. Otherwise it copies the summed
 * FinPLFirm columns into the sheets, reloads the dtPL_* detail tables, adds more FinPLFirm amounts
 * onto the accumulated summary rows, and calls the same handlers.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.IO.Compression;
using System.Linq.Expressions;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using ElvaTec;

namespace ElveTra
{
	public partial class frmITR5_24
	{
		/// <summary>
		/// Takes no parameters and returns nothing. Input comes from TPITRMod1 (strAY, strFY,
		/// intAssesseeNo) and from the database through Connect. Output goes to sprManuAc,
		/// sprTrading, sprPLAccount and the dtPL_* DataTables. The order of the steps matters: the
		/// reset and the business loop must run before the FinPLFirm section, because that section
		/// adds onto the values the loop left in P&amp;L rows 109 to 143.
		/// </summary>
		private void FillSchedulePL()
		{
			// Every figure this method writes lands in this one column. Column 5 of the same
			// sheets is only read, for the Tag text that labels the detail rows.
			Int16 Col = 6;

			// Resets the summary rows before the business loop adds into them, so a second call
			// starts again from zero for these rows. Rows 113, 117, 124, 131, 138, 139 and 143 are
			// not in this reset list.
			sprPLAccount.Sheets[0].Cells[109, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[110, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[111, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[112, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[114, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[115, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[116, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[118, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[119, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[120, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[121, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[122, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[123, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[125, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[126, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[127, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[128, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[129, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[130, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[132, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[133, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[134, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[135, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[136, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[137, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[140, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[141, Col].Value = 0;
			sprPLAccount.Sheets[0].Cells[142, Col].Value = 0;

			// Joins each business line (A) to its book-account figures (B) on assessee, year and
			// business serial number. The result is limited to the current assessment year and
			// assessee and gives one row per business line. The Business and AuditSection columns
			// decide which summary rows each row feeds.
			TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,";
			TPITRMod1.strsql = TPITRMod1.strsql + "B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove,";
			TPITRMod1.strsql = TPITRMod1.strsql + " A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo ";
			TPITRMod1.strsql = TPITRMod1.strsql + "where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo ";
			TPITRMod1.strsql = TPITRMod1.strsql + "and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo + " ";
			// dtPL is reused below for the FinPLFirm totals, which replace this table once the
			// loop is done.
			DataTable dtPL = Connect.GetTable(TPITRMod1.strsql);

			// With no matching rows the loop body never runs, and the rows zeroed above stay at 0.
			for (Int16 i = 0; i <= dtPL.Rows.Count - 1; i++) {
				
				// Business is uppercased before matching, so its stored case does not matter.
				// AuditSection in the inner switch is compared exactly as stored.
				switch (Strings.UCase(dtPL.Rows[i]["Business"].ToString())) {
					// Presumptive business lines add into rows 109 to 115. Each column is read
					// through Conversion.Val, so a null column (DBNull gives an empty string)
					// counts as 0, and text with leading digits keeps only those digits.
					case "44AD DETAILS":

						//---ADD BUSINESSS WISE--------
						sprPLAccount.Sheets[0].Cells[109, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[109, Col].Value) + Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString());
						// Cash receipts go to row 110 on their own. The same amount is subtracted
						// again in the row 111 remainder below, so it is not counted twice.
						sprPLAccount.Sheets[0].Cells[110, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[110, Col].Value) + Conversion.Val(dtPL.Rows[i]["CashRecp44AD"].ToString());
						// Row 111 gets the remaining receipts: the larger of TotalTurnOver and
						// GrossReceipts, less the AccountGTO and cash amounts already placed in
						// rows 109 and 110. Example: TotalTurnOver 500, GrossReceipts 800,
						// AccountGTO 300 and CashRecp44AD 200 add 800 - 300 - 200 = 300. When the
						// two totals are equal, the else branch uses TotalTurnOver, which gives
						// the same figure.
						if (Conversion.Val(dtPL.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString())) {
							sprPLAccount.Sheets[0].Cells[111, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[111, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dtPL.Rows[i]["CashRecp44AD"].ToString());
						} else {
							sprPLAccount.Sheets[0].Cells[111, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[111, Col].Value) + Conversion.Val(dtPL.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dtPL.Rows[i]["CashRecp44AD"].ToString());
						}

						// Row 114 adds the larger of Account6per and GTO6PerAbove. On a tie,
						// GTO6PerAbove is taken. Example: 18 and 24 add 24.
						if (Conversion.Val(dtPL.Rows[i]["Account6per"].ToString()) > Conversion.Val(dtPL.Rows[i]["GTO6PerAbove"].ToString())) {
							sprPLAccount.Sheets[0].Cells[114, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[114, Col].Value) + Conversion.Val(dtPL.Rows[i]["Account6per"].ToString());
						} else {
							sprPLAccount.Sheets[0].Cells[114, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[114, Col].Value) + Conversion.Val(dtPL.Rows[i]["GTO6PerAbove"].ToString());
						}
						// Same larger-of rule for row 115, between DeemedProfit and GTO8PerAbove,
						// with GTO8PerAbove taken on a tie.
						if (Conversion.Val(dtPL.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dtPL.Rows[i]["GTO8PerAbove"].ToString())) {

							sprPLAccount.Sheets[0].Cells[115, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[115, Col].Value) + Conversion.Val(dtPL.Rows[i]["DeemedProfit"].ToString());
						} else {
							sprPLAccount.Sheets[0].Cells[115, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[115, Col].Value) + Conversion.Val(dtPL.Rows[i]["GTO8PerAbove"].ToString());
						}

						break;
					// Presumptive profession lines add into rows 118 to 122 in the same pattern as
					// the 44AD case, using CashRecp44ADA for the cash part. Row 121 is not written
					// in this loop; after the reset it only receives PL_44ADA_gr near the end.
					case "44ADA DETAILS":

						//---ADD BUSINESSS WISE--------
						sprPLAccount.Sheets[0].Cells[118, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[118, Col].Value) + Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString());
						// Cash receipts for this case go to row 119 and are taken out of the row
						// 120 remainder below.
						sprPLAccount.Sheets[0].Cells[119, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[119, Col].Value) + Conversion.Val(dtPL.Rows[i]["CashRecp44ADA"].ToString());
						// Row 120 follows the same remainder rule as row 111: the larger gross
						// figure minus the account-payee and cash amounts.
						if (Conversion.Val(dtPL.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString())) {
							sprPLAccount.Sheets[0].Cells[120, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[120, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dtPL.Rows[i]["CashRecp44ADA"].ToString());
						} else {
							sprPLAccount.Sheets[0].Cells[120, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[120, Col].Value) + Conversion.Val(dtPL.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dtPL.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dtPL.Rows[i]["CashRecp44ADA"].ToString());
						}
						// Row 122 adds the larger of DeemedProfit and NetProfit44AD, taking
						// NetProfit44AD on a tie. DataRow lookup by column name falls back to a
						// case-insensitive match, so the Deemedprofit spelling reads the same
						// column.
						if (Conversion.Val(dtPL.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dtPL.Rows[i]["NetProfit44AD"].ToString())) {
							sprPLAccount.Sheets[0].Cells[122, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[122, Col].Value) + Conversion.Val(dtPL.Rows[i]["Deemedprofit"].ToString());
						} else {
							sprPLAccount.Sheets[0].Cells[122, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[122, Col].Value) + Conversion.Val(dtPL.Rows[i]["NetProfit44AD"].ToString());
						}
						break;
					// These lines are matched and skipped, so they add nothing to any summary row.
					case "44AE DETAILS":
						break;
					// Any other Business text falls through to the audit-section switch. An
					// AuditSection value other than the two listed also adds nothing.
					default:
						//---ADD AUDIT SECTIONAL WISE--------
						switch (dtPL.Rows[i]["AuditSection"].ToString()) {
							// Non-presumptive business: row 126 gets receipts by account-payee
							// means, row 127 the rest of the gross receipts, and rows 128 and 129
							// gross profit and expenses. Example: GrossReceipts 1000 and
							// GrossReceiptsacPayee 600 add 600 to row 126 and 400 to row 127.
							case "Business not u/s 44AD":
								sprPLAccount.Sheets[0].Cells[126, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[126, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceiptsacPayee"].ToString());
								sprPLAccount.Sheets[0].Cells[127, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[127, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dtPL.Rows[i]["GrossReceiptsacPayee"].ToString());
								sprPLAccount.Sheets[0].Cells[128, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[128, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossProfit"].ToString());
								sprPLAccount.Sheets[0].Cells[129, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[129, Col].Value) + Conversion.Val(dtPL.Rows[i]["Expences"].ToString());
								break;
							// Same split for profession lines, into rows 133 to 136 instead of 126
							// to 129.
							case "Profession not u/s 44ADA":
								sprPLAccount.Sheets[0].Cells[133, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[133, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceiptsacPayee"].ToString());
								sprPLAccount.Sheets[0].Cells[134, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[134, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dtPL.Rows[i]["GrossReceiptsacPayee"].ToString());
								sprPLAccount.Sheets[0].Cells[135, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[135, Col].Value) + Conversion.Val(dtPL.Rows[i]["GrossProfit"].ToString());
								sprPLAccount.Sheets[0].Cells[136, Col].Value = Conversion.Val(sprPLAccount.Sheets[0].Cells[136, Col].Value) + Conversion.Val(dtPL.Rows[i]["Expences"].ToString());
								break;
						}
						break;
				}
			}

			//----Previous Year------
			TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "'";


			// The count of FinPLFirm rows for the assessee and financial year decides the path.
			// The counting query and the later FinPLFirm queries filter by strFY, while the query
			// above used strAY. A count of zero takes the early exit. On that exit only the loop's
			// accumulated rows are in place, and the three change handlers are still called, in
			// the same order as at the end, before returning.
			if (System.Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())) <= 0) {
				sprManu_Ac_Ind_Change(null, null);
				sprTrading_Change(null, null);
				sprPLAccount_Change(null, null);
				return;
			}


			// Builds one aggregate query over all FinPLFirm rows of the assessee and financial
			// year. With several business rows, each column is their sum. Under standard SQL, a
			// column whose values are all null sums to null, which Conversion.Val then reads as 0.
			TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(InterestOI)  AS InterestOI, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(RawMaterialCS) AS RawMaterialCS,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Freight) AS Freight,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(OtherInsurance) AS OtherInsurance, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(CommissionForeignComp) AS CommissionForeignComp,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(DeferredTaxProvision) AS DeferredTaxProvision,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , ";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(InterestOthersInIndia) AS InterestOthersInIndia,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossExpenses) AS GrossExpenses,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,";
			// GST amounts come in three groups: on sales, on purchases and paid. They feed
			// separate rows of the trading and P&L sheets.
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(UGSTPaid) as UGSTPaid,";
			TPITRMod1.strsql = TPITRMod1.strsql + "SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, ";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(ExpencesPYProfession) as ExpencesPYProfession,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,";
			// The PL_* columns are not placed straight into cells. Near the end they are added
			// onto the summary rows the business loop accumulated.
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(PL_44AD_acgr) as PL_44AD_acgr,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44AD_othgr) as PL_44AD_othgr,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(PL_44ADA_acgr) as PL_44ADA_acgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44ADA_othgr) as PL_44ADA_othgr,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,";
			TPITRMod1.strsql = TPITRMod1.strsql + "sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome ";
			TPITRMod1.strsql = TPITRMod1.strsql + "FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo + " AND FY='" + TPITRMod1.strFY + "'";


			// An aggregate query without GROUP BY returns one row, so this check passes even when
			// every sum is null. After the count check above, this branch is the normal path.
			dtPL = Connect.GetTable(TPITRMod1.strsql);
			if (dtPL.Rows.Count > 0) {
				//Manufacturing P & L Account
				sprManuAc.Sheets[0].Cells[1, Col].Value = Conversion.Val(dtPL.Rows[0]["RawMaterialOS"].ToString());
				sprManuAc.Sheets[0].Cells[2, Col].Value = Conversion.Val(dtPL.Rows[0]["WorkInProgressOS"].ToString());
				sprManuAc.Sheets[0].Cells[4, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_Purchase"].ToString());
				sprManuAc.Sheets[0].Cells[5, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_DirectWages"].ToString());
				sprManuAc.Sheets[0].Cells[7, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_Carriageinward"].ToString());
				sprManuAc.Sheets[0].Cells[8, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_Power"].ToString());
				sprManuAc.Sheets[0].Cells[9, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_OtherDirect"].ToString());
				sprManuAc.Sheets[0].Cells[12, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_Indirectwages"].ToString());
				sprManuAc.Sheets[0].Cells[13, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_FactoryRent"].ToString());
				sprManuAc.Sheets[0].Cells[14, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_FactoryInsu"].ToString());
				sprManuAc.Sheets[0].Cells[15, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_FactoryFuel"].ToString());
				sprManuAc.Sheets[0].Cells[16, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_FactoryGen"].ToString());
				sprManuAc.Sheets[0].Cells[17, Col].Value = Conversion.Val(dtPL.Rows[0]["manu_Depreciation"].ToString());
				// Closing stocks of raw material and work in progress go here. Finished goods
				// stocks go to the trading sheet instead.
				sprManuAc.Sheets[0].Cells[21, Col].Value = Conversion.Val(dtPL.Rows[0]["RawMaterialCS"].ToString());
				sprManuAc.Sheets[0].Cells[22, Col].Value = Conversion.Val(dtPL.Rows[0]["WorkInProgressCS"].ToString());
				//Trading Account
				sprTrading.Sheets[0].Cells[2, Col].Value = Conversion.Val(dtPL.Rows[0]["SaleOfGoods"].ToString());
				sprTrading.Sheets[0].Cells[3, Col].Value = Conversion.Val(dtPL.Rows[0]["SaleOfService"].ToString());
				sprTrading.Sheets[0].Cells[4, Col].Value = Conversion.Val(dtPL.Rows[0]["OtherOperatingRevenue"].ToString());
				//ADD DATA FROM BACKEND TO DATATABLE OF PARTICULAR
				dtPL_TR_OOR.Clear();
				// dtPL_TR_OOR is cleared just before this test, so no rows from a previous
				// assessee remain. It is refilled only when the summed other operating revenue is
				// non-zero. The detail query takes FinAmountDetails rows under this header for
				// businesses that appear in FinPLFirm for the same assessee and year.
				if (Conversion.Val(dtPL.Rows[0]["OtherOperatingRevenue"].ToString()) != 0) {
					TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' ";
					TPITRMod1.strsql = TPITRMod1.strsql + "AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
					// dt1 is declared outside this method, so each detail lookup replaces what it
					// held. The new DataTable created here is at once replaced by the one GetTable
					// returns.
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						i = 0;
						// intM is also declared outside this method, and after the loop it is left
						// equal to the detail row count.
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							// Each detail row records the assessee, the assessment year, the sheet
							// row's label from the Tag of column 5, the item text from the
							// Discription column, its amount and the fixed type ITR-5. NewRow
							// needs dtPL_TR_OOR to already have these columns.
							DataRow dr = dtPL_TR_OOR.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprTrading.Sheets[0].Cells[4, 5].Tag;
							dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
							// The amount goes through Conversion.Val, so a null or non-numeric
							// amount is stored as 0.
							dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
							dr["ITRType"] = "ITR-5";
							dtPL_TR_OOR.Rows.Add(dr);
						}
					}
				}
				// GrossProfession goes to row 6. Rows 8 to 15 take the duties, VAT and GST
				// collected on sales.
				sprTrading.Sheets[0].Cells[6, Col].Value = Conversion.Val(dtPL.Rows[0]["GrossProfession"].ToString());
				sprTrading.Sheets[0].Cells[8, Col].Value = Conversion.Val(dtPL.Rows[0]["UnionExciseDuty"].ToString());
				sprTrading.Sheets[0].Cells[9, Col].Value = Conversion.Val(dtPL.Rows[0]["ServiceTax"].ToString());
				sprTrading.Sheets[0].Cells[10, Col].Value = Conversion.Val(dtPL.Rows[0]["VATSalesTax"].ToString());
				sprTrading.Sheets[0].Cells[11, Col].Value = Conversion.Val(dtPL.Rows[0]["CGST"].ToString());
				sprTrading.Sheets[0].Cells[12, Col].Value = Conversion.Val(dtPL.Rows[0]["SGST"].ToString());
				sprTrading.Sheets[0].Cells[13, Col].Value = Conversion.Val(dtPL.Rows[0]["IGST"].ToString());
				sprTrading.Sheets[0].Cells[14, Col].Value = Conversion.Val(dtPL.Rows[0]["UGST"].ToString());
				sprTrading.Sheets[0].Cells[15, Col].Value = Conversion.Val(dtPL.Rows[0]["AnyOtherTax"].ToString());
				// Finished-goods closing and opening stock and purchases, then direct expenses in
				// rows 23 to 25.
				sprTrading.Sheets[0].Cells[18, Col].Value = Conversion.Val(dtPL.Rows[0]["FinishedGoodsCS"].ToString());
				sprTrading.Sheets[0].Cells[20, Col].Value = Conversion.Val(dtPL.Rows[0]["FinishedGoodsOS"].ToString());
				sprTrading.Sheets[0].Cells[21, Col].Value = Conversion.Val(dtPL.Rows[0]["Purchases"].ToString());
				sprTrading.Sheets[0].Cells[23, Col].Value = Conversion.Val(dtPL.Rows[0]["tra_Carriageinward"].ToString());
				sprTrading.Sheets[0].Cells[24, Col].Value = Conversion.Val(dtPL.Rows[0]["tra_power"].ToString());
				sprTrading.Sheets[0].Cells[25, Col].Value = Conversion.Val(dtPL.Rows[0]["tra_otherExpe"].ToString());
				//ADD DATA FROM BACKEND TO DATATABLE OF PARTICULAR
				dtPL_TR_ODE.Clear();
				// Same clear-then-reload pattern for other direct expenses. The reload runs only
				// when tra_otherExpe is non-zero, and the rows are labelled from row 25's Tag.
				if (Conversion.Val(dtPL.Rows[0]["tra_otherExpe"].ToString()) != 0) {
					TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' ";
					TPITRMod1.strsql = TPITRMod1.strsql + "AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						i = 0;
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							DataRow dr = dtPL_TR_ODE.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							// Row 25 is the row that holds tra_otherExpe, so its label describes
							// these items.
							dr["Description"] = sprTrading.Sheets[0].Cells[25, 5].Tag;
							dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
							dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
							dr["ITRType"] = "ITR-5";
							dtPL_TR_ODE.Rows.Add(dr);
						}
					}
				}
				// Duties and taxes on purchases, including the four GST components, fill rows 28
				// to 38.
				sprTrading.Sheets[0].Cells[28, Col].Value = Conversion.Val(dtPL.Rows[0]["CustomDuty"].ToString());
				sprTrading.Sheets[0].Cells[29, Col].Value = Conversion.Val(dtPL.Rows[0]["CounterVailingDuty"].ToString());
				sprTrading.Sheets[0].Cells[30, Col].Value = Conversion.Val(dtPL.Rows[0]["SplAdditionalDuty"].ToString());
				sprTrading.Sheets[0].Cells[31, Col].Value = Conversion.Val(dtPL.Rows[0]["UnionExciseDutyDT"].ToString());
				sprTrading.Sheets[0].Cells[32, Col].Value = Conversion.Val(dtPL.Rows[0]["ServiceTaxDT"].ToString());
				sprTrading.Sheets[0].Cells[33, Col].Value = Conversion.Val(dtPL.Rows[0]["VatSalesTaxDT"].ToString());
				sprTrading.Sheets[0].Cells[34, Col].Value = Conversion.Val(dtPL.Rows[0]["CGSTOnPurchase"].ToString());
				sprTrading.Sheets[0].Cells[35, Col].Value = Conversion.Val(dtPL.Rows[0]["SGSTOnPurchase"].ToString());
				sprTrading.Sheets[0].Cells[36, Col].Value = Conversion.Val(dtPL.Rows[0]["IGSTOnPurchase"].ToString());
				sprTrading.Sheets[0].Cells[37, Col].Value = Conversion.Val(dtPL.Rows[0]["UGSTOnPurchase"].ToString());
				sprTrading.Sheets[0].Cells[38, Col].Value = Conversion.Val(dtPL.Rows[0]["AnyOtherTaxDT"].ToString());

				// Intraday turnover and income sit in their own rows below the purchase taxes.
				sprTrading.Sheets[0].Cells[42, Col].Value = Conversion.Val(dtPL.Rows[0]["IntraDayTurnover"].ToString());
				sprTrading.Sheets[0].Cells[43, Col].Value = Conversion.Val(dtPL.Rows[0]["IntraDayIncome"].ToString());

				//P & L Account
				sprPLAccount.Sheets[0].Cells[2, Col].Text = Conversion.Val(dtPL.Rows[0]["RentOI"].ToString()).ToString();
				// P&L cells are written through Text, with the parsed number turned back into a
				// string; the earlier sheets set Value. Because of the Val step, "1250.50" is
				// stored as "1250.5" and a non-numeric tail is dropped.
				sprPLAccount.Sheets[0].Cells[3, Col].Text = Conversion.Val(dtPL.Rows[0]["CommissionOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[4, Col].Text = Conversion.Val(dtPL.Rows[0]["DividendOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[5, Col].Text = Conversion.Val(dtPL.Rows[0]["InterestOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[6, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnFixdAssetOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[7, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[8, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[9, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnCurrFluctationOI"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[10, Col].Text = Conversion.Val(dtPL.Rows[0]["Inv_FMV"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[11, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnAgriIncome"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[12, Col].Text = Conversion.Val(dtPL.Rows[0]["ProfitOnAnyOtherIncome"].ToString()).ToString();
				//ADD DATA FROM BACKEND TO DATATABLE OF PARTICULAR
				dtPL_AOI.Clear();
				// This test is on the text, not the number, so any non-null sum, including 0,
				// triggers the detail lookup. The two trading-sheet reloads above instead need a
				// non-zero amount.
				if (dtPL.Rows[0]["ProfitOnAnyOtherIncome"].ToString() != "") {
					TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' ";
					TPITRMod1.strsql = TPITRMod1.strsql + "AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						i = 0;
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							DataRow dr = dtPL_AOI.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							// The label comes from row 12, the row that shows
							// ProfitOnAnyOtherIncome.
							dr["Description"] = sprPLAccount.Sheets[0].Cells[12, 5].Tag;
							dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
							dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
							dr["ITRType"] = "ITR-5";
							dtPL_AOI.Rows.Add(dr);
						}
					}
				}
				// Expense rows start at 15. Employee-related items follow from row 22.
				sprPLAccount.Sheets[0].Cells[15, Col].Text = Conversion.Val(dtPL.Rows[0]["Freight"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[16, Col].Text = Conversion.Val(dtPL.Rows[0]["ConsumptionToStores"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[17, Col].Text = Conversion.Val(dtPL.Rows[0]["PowerAndFuels"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[18, Col].Text = Conversion.Val(dtPL.Rows[0]["Rent"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[19, Col].Text = Conversion.Val(dtPL.Rows[0]["RepairToBuilding"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[20, Col].Text = Conversion.Val(dtPL.Rows[0]["RepairToMachinery"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[22, Col].Text = Conversion.Val(dtPL.Rows[0]["SalariesAndWages"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[23, Col].Text = Conversion.Val(dtPL.Rows[0]["Bonus"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[24, Col].Text = Conversion.Val(dtPL.Rows[0]["ReimbursementOfMedicalExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[25, Col].Text = Conversion.Val(dtPL.Rows[0]["LeaveEncashment"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[26, Col].Text = Conversion.Val(dtPL.Rows[0]["LeaveTravelBenefit"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[27, Col].Text = Conversion.Val(dtPL.Rows[0]["ContSupernnuationFund"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[28, Col].Text = Conversion.Val(dtPL.Rows[0]["ContProvidentFund"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[29, Col].Text = Conversion.Val(dtPL.Rows[0]["ContGratuityFund"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[30, Col].Text = Conversion.Val(dtPL.Rows[0]["ContOtherFund"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[31, Col].Text = Conversion.Val(dtPL.Rows[0]["AnyOtherBenefitToEmp"].ToString()).ToString();
				// Row 34 shows the summed value as raw text, which is empty when the sum is null.
				// Row 33 becomes Yes when that value parses above 0, and No otherwise, including
				// when it is empty or negative.
				sprPLAccount.Sheets[0].Cells[34, Col].Text = dtPL.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
				if (Conversion.Val(dtPL.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0) {
					sprPLAccount.Sheets[0].Cells[33, Col].Text = "Yes";
				} else {
					sprPLAccount.Sheets[0].Cells[33, Col].Text = "No";
				}
				// Insurance rows 36 to 39, then staff, hospitality and promotion expenses from row
				// 41.
				sprPLAccount.Sheets[0].Cells[36, Col].Text = Conversion.Val(dtPL.Rows[0]["MedicalInsurance"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[37, Col].Text = Conversion.Val(dtPL.Rows[0]["LifeInsurance"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[38, Col].Text = Conversion.Val(dtPL.Rows[0]["KeymanInsurance"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[39, Col].Text = Conversion.Val(dtPL.Rows[0]["OtherInsurance"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[41, Col].Text = Conversion.Val(dtPL.Rows[0]["WorkMenStaffExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[42, Col].Text = Conversion.Val(dtPL.Rows[0]["Entertainment"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[43, Col].Text = Conversion.Val(dtPL.Rows[0]["Hospitality"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[44, Col].Text = Conversion.Val(dtPL.Rows[0]["Conference"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[45, Col].Text = Conversion.Val(dtPL.Rows[0]["SalesPromotion"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[46, Col].Text = Conversion.Val(dtPL.Rows[0]["Advertisement"].ToString()).ToString();
				// Commission, royalty and consultancy are each split into a foreign-company row
				// and an other row. Rows 50, 51, 54 and 55 are not written.
				sprPLAccount.Sheets[0].Cells[48, Col].Text = Conversion.Val(dtPL.Rows[0]["CommissionForeignComp"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[49, Col].Text = Conversion.Val(dtPL.Rows[0]["CommissionOther"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[52, Col].Text = Conversion.Val(dtPL.Rows[0]["RoyaltyForeignComp"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[53, Col].Text = Conversion.Val(dtPL.Rows[0]["RoyaltyOther"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[56, Col].Text = Conversion.Val(dtPL.Rows[0]["ConsultForeignComp"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[57, Col].Text = Conversion.Val(dtPL.Rows[0]["ConsultOther"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[59, Col].Text = Conversion.Val(dtPL.Rows[0]["HotelLodging"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[60, Col].Text = Conversion.Val(dtPL.Rows[0]["TravellingExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[61, Col].Text = Conversion.Val(dtPL.Rows[0]["ForeignTravellingExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[62, Col].Text = Conversion.Val(dtPL.Rows[0]["ConveyanceExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[63, Col].Text = Conversion.Val(dtPL.Rows[0]["TelephoneExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[64, Col].Text = Conversion.Val(dtPL.Rows[0]["GuestHouseExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[65, Col].Text = Conversion.Val(dtPL.Rows[0]["ClubExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[66, Col].Text = Conversion.Val(dtPL.Rows[0]["FestivalExpense"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[67, Col].Text = Conversion.Val(dtPL.Rows[0]["Scholarship"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[68, Col].Text = Conversion.Val(dtPL.Rows[0]["Gift"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[69, Col].Text = Conversion.Val(dtPL.Rows[0]["Donation"].ToString()).ToString();
				// Excise, service tax, VAT, cess and the four GST-paid amounts fill rows 71 to 79,
				// followed by audit fee and salary remuneration.
				sprPLAccount.Sheets[0].Cells[71, Col].Text = Conversion.Val(dtPL.Rows[0]["UnionExciseDutyGT"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[72, Col].Text = Conversion.Val(dtPL.Rows[0]["ServiceTaxGT"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[73, Col].Text = Conversion.Val(dtPL.Rows[0]["VatSalesGT"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[74, Col].Text = Conversion.Val(dtPL.Rows[0]["CessGT"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[75, Col].Text = Conversion.Val(dtPL.Rows[0]["CGSTPaid"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[76, Col].Text = Conversion.Val(dtPL.Rows[0]["SGSTPaid"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[77, Col].Text = Conversion.Val(dtPL.Rows[0]["IGSTPaid"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[78, Col].Text = Conversion.Val(dtPL.Rows[0]["UGSTPaid"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[79, Col].Text = Conversion.Val(dtPL.Rows[0]["AnyOtherCessGT"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[81, Col].Text = Conversion.Val(dtPL.Rows[0]["AuditFee"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[82, Col].Text = Conversion.Val(dtPL.Rows[0]["SalaryRenumeration"].ToString()).ToString();
				//ADD DATA FROM BACKEND TO DATATABLE OF PARTICULAR
				dtPL_OthEx.Clear();
				// Other expenses use the same text test and load pattern. The detail rows take
				// their label from row 83, which then receives the total just below.
				if (dtPL.Rows[0]["OtherExpenses"].ToString() != "") {
					TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' ";
					TPITRMod1.strsql = TPITRMod1.strsql + "AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						i = 0;
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							DataRow dr = dtPL_OthEx.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprPLAccount.Sheets[0].Cells[83, 5].Tag;
							dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
							dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
							dr["ITRType"] = "ITR-5";
							dtPL_OthEx.Rows.Add(dr);
						}
					}
				}
				// Writing the total after the detail load is harmless, because the detail block
				// reads only the column 5 Tag, not this cell.
				sprPLAccount.Sheets[0].Cells[83, Col].Text = Conversion.Val(dtPL.Rows[0]["OtherExpenses"].ToString()).ToString();
				//ADD DATA FROM BACKEND TO DATATABLE OF PARTICULAR
				dtPL_BadD.Clear();
				// Bad debts follow the same pattern, labelled from row 84.
				if (dtPL.Rows[0]["BadDebts"].ToString() != "") {
					TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' AND FY='" + TPITRMod1.strFY + "' ";
					TPITRMod1.strsql = TPITRMod1.strsql + "AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and FY='" + TPITRMod1.strFY + "')";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						i = 0;
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							DataRow dr = dtPL_BadD.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprPLAccount.Sheets[0].Cells[84, 5].Tag;
							dr["Col1"] = dt1.Rows[intM]["Discription"].ToString();
							dr["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
							dr["ITRType"] = "ITR-5";
							dtPL_BadD.Rows.Add(dr);
						}
					}
				}
				sprPLAccount.Sheets[0].Cells[84, Col].Text = Conversion.Val(dtPL.Rows[0]["BadDebts"].ToString()).ToString();
				// Row 85 is written before the test below reads it back, so that detail load
				// depends on this write coming first.
				sprPLAccount.Sheets[0].Cells[85, Col].Text = Conversion.Val(dtPL.Rows[0]["BadDebtOneLakhMore"].ToString()).ToString();
				dtPL_OthBadD.Clear();
				// Unlike the other reloads, this one tests the sheet cell rather than the source
				// column. Its rows come from IT_TablePrint entries described PLBaddbts, filtered
				// by the AY column against TPITRMod1.strFY.
				if (Conversion.Val(sprPLAccount.Sheets[0].Cells[85, Col].Value) != 0) {
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0) {
						for (intM = 0; intM <= dt1.Rows.Count - 1; intM++) {
							// Source columns are shifted. Target Col1 keeps Col1, Col2 to Col6
							// take source Col3 to Col7, Col7 takes source Col8 passed through
							// TPITRMod1.EncodeState, Col8 and Col9 take Col9 and Col10, and source
							// Col2 moves to Col10. All values stay strings, unlike the numeric
							// Col2 of the other detail tables.
							DataRow dr = dtPL_OthBadD.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							dr["Description"] = sprPLAccount.Sheets[0].Cells[85, 5].Tag;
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
							dr["ITRType"] = "ITR-5";
							dtPL_OthBadD.Rows.Add(dr);
						}
					}
				}
				// Bad debts below the threshold go to row 86. Rows 88 and 89 take the two
				// provision amounts.
				sprPLAccount.Sheets[0].Cells[86, Col].Text = Conversion.Val(dtPL.Rows[0]["BadDebtOneLakhLess"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[88, Col].Text = Conversion.Val(dtPL.Rows[0]["ProvisoForDoubtfulDebt"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[89, Col].Text = Conversion.Val(dtPL.Rows[0]["OtherProvision"].ToString()).ToString();
				// The four interest rows are set through Value as numbers, unlike the surrounding
				// Text writes.
				sprPLAccount.Sheets[0].Cells[93, Col].Value = Conversion.Val(dtPL.Rows[0]["InterestForeignComp"].ToString());
				sprPLAccount.Sheets[0].Cells[94, Col].Value = Conversion.Val(dtPL.Rows[0]["InterstOthers"].ToString());
				sprPLAccount.Sheets[0].Cells[96, Col].Value = Conversion.Val(dtPL.Rows[0]["InterestAmountInindia"].ToString());
				sprPLAccount.Sheets[0].Cells[97, Col].Value = Conversion.Val(dtPL.Rows[0]["InterestOthersInIndia"].ToString());
				// Depreciation, tax provisions, brought-forward losses and reserves fill rows 99
				// to 106, above the presumptive block.
				sprPLAccount.Sheets[0].Cells[99, Col].Text = Conversion.Val(dtPL.Rows[0]["Depreciation"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[101, Col].Text = Conversion.Val(dtPL.Rows[0]["CurrentTaxProvision"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[102, Col].Text = Conversion.Val(dtPL.Rows[0]["DeferredTaxProvision"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[104, Col].Text = Conversion.Val(dtPL.Rows[0]["BFLossesFrmPreviousYr"].ToString()).ToString();
				sprPLAccount.Sheets[0].Cells[106, Col].Text = Conversion.Val(dtPL.Rows[0]["ReservedAndSurplus"].ToString()).ToString();

				//If P&L not present
				sprPLAccount.Sheets[0].Cells[109, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[109, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44AD_acgr"].ToString())).ToString();
				//Scheduie BP
				sprPLAccount.Sheets[0].Cells[110, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[110, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44AD_Cash"].ToString())).ToString();
				// From here each summary row adds a FinPLFirm column onto the figure the business
				// loop left and stores the sum as text. Example: the loop leaves 300 in row 111
				// and PL_44AD_othgr sums to 50, so row 111 shows 350. Rows 109 and 110 follow the
				// same pattern just above.
				sprPLAccount.Sheets[0].Cells[111, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[111, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44AD_othgr"].ToString())).ToString();
				// Rows 114 and 115 add the stored percentage-profit amounts to the larger-of
				// values chosen in the loop.
				sprPLAccount.Sheets[0].Cells[114, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[114, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44AD_6per"].ToString())).ToString();
				sprPLAccount.Sheets[0].Cells[115, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[115, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44AD_8per"].ToString())).ToString();


				//If P&L not present

				sprPLAccount.Sheets[0].Cells[118, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[118, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44ADA_acgr"].ToString())).ToString();
				//Scheduie BP
				sprPLAccount.Sheets[0].Cells[119, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[119, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44ADA_Cash"].ToString())).ToString();
				// Row 120 adds PL_44ADA_othgr to the loop's remainder. Row 121 below starts from
				// the 0 set at the start, so it ends equal to PL_44ADA_gr.
				sprPLAccount.Sheets[0].Cells[120, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[120, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44ADA_othgr"].ToString())).ToString();
				sprPLAccount.Sheets[0].Cells[121, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[121, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44ADA_gr"].ToString())).ToString();
				// Row 122 adds PL_44ADA to the larger-of profit chosen in the loop.
				sprPLAccount.Sheets[0].Cells[122, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[122, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_44ADA"].ToString())).ToString();

				//If P&L not present
				sprPLAccount.Sheets[0].Cells[126, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[126, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossReceiptsAcc"].ToString())).ToString();
				//Scheduie BP
				sprPLAccount.Sheets[0].Cells[127, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[127, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossReceiptsOth"].ToString())).ToString();
				// Non-presumptive business rows 127 to 129 add the FinPLFirm other receipts, gross
				// profit and expenses to the per-line BookAccountDetails figures, as row 126 does
				// with GrossReceiptsAcc.
				sprPLAccount.Sheets[0].Cells[128, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[128, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossProfit"].ToString())).ToString();
				sprPLAccount.Sheets[0].Cells[129, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[129, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossExpenses"].ToString())).ToString();

				// Profession rows 133 to 136 do the same with the profession columns of FinPLFirm.
				sprPLAccount.Sheets[0].Cells[133, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[133, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_profe_gr_ac"].ToString())).ToString();
				//Scheduie BP
				sprPLAccount.Sheets[0].Cells[134, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[134, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossReceiptsProfession"].ToString())).ToString();
				sprPLAccount.Sheets[0].Cells[135, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[135, Col].Value) + Conversion.Val(dtPL.Rows[0]["GrossProfitProfession"].ToString())).ToString();
				sprPLAccount.Sheets[0].Cells[136, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[136, Col].Value) + Conversion.Val(dtPL.Rows[0]["ExpencesPYProfession"].ToString())).ToString();

				//If P&L not present
				sprPLAccount.Sheets[0].Cells[141, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[141, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_spe_gr"].ToString())).ToString();
				//Scheduie BP
				sprPLAccount.Sheets[0].Cells[142, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[142, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_spe_profit"].ToString())).ToString();
				// Rows 141 to 143 add the PL_spe_* amounts. Row 140 keeps the 0 set at the start,
				// and row 143 is not among the reset rows, so its addition starts from whatever
				// the cell held.
				sprPLAccount.Sheets[0].Cells[143, Col].Text = (Conversion.Val(sprPLAccount.Sheets[0].Cells[143, Col].Value) + Conversion.Val(dtPL.Rows[0]["PL_spe_exp"].ToString())).ToString();
				// The handlers are called directly with null sender and arguments, after all three
				// sheets hold their new values, in the same order as on the early-return path.
				sprManu_Ac_Ind_Change(null, null);
				sprTrading_Change(null, null);
				sprPLAccount_Change(null, null);
			}

		}
	}
}
