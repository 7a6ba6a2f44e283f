/*
 * Loads saved accounts for the current assessee into the manufacturing, trading and profit and
 * loss grids of the form, and rebuilds the detail tables that back several of their lines.
 * FillSchedulePL first zeroes a block of summary cells on the profit and loss sheet. It then walks
 * every business row joined from BookAccountDetails and BusinessProfessionDetails for the
 * assessment year, adding each row's amounts into those cells according to its Business and
 * AuditSection text. Next it reads one row of sums from FinPLFirm for the financial year, copies
 * them into the three sheets, adds some onto the summary cells, and refills the detail tables from
 * FinAmountDetails and IT_TablePrint. The sheets' change handlers run last, with null arguments.
 */
using System;
using System.Data;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra;

public partial class frmITR5_26 : Form
{
	/// <summary>
	/// Reads TPITRMod1.intAssesseeNo, TPITRMod1.strAY and TPITRMod1.strFY, which must be set before
	/// the call. The assessee number filters every query, strAY selects the business rows and is
	/// stamped on detail rows, and strFY selects the FinPLFirm rows. TPITRMod1.strsql is
	/// overwritten with each query run, so after the call it holds the last one issued.
	/// </summary>
	private void FillSchedulePL()
	{
		// Despite its name, this value is a column index: every Cells[r, row] call passes it
		// second, so all figures land in column 6 of each sheet, while detail labels are read from
		// the Tag of column 5.
		short row = 6;
		// These cells are accumulators. Both the business loop and the additions near the end add
		// onto whatever they already hold, so this reset keeps a second call from adding the
		// previous totals again.
		sprPLAccount_Sheet1.Cells[109, row].Value = 0;
		sprPLAccount_Sheet1.Cells[110, row].Value = 0;
		sprPLAccount_Sheet1.Cells[111, row].Value = 0;
		sprPLAccount_Sheet1.Cells[112, row].Value = 0;
		sprPLAccount_Sheet1.Cells[114, row].Value = 0;
		sprPLAccount_Sheet1.Cells[115, row].Value = 0;
		sprPLAccount_Sheet1.Cells[116, row].Value = 0;
		sprPLAccount_Sheet1.Cells[118, row].Value = 0;
		sprPLAccount_Sheet1.Cells[119, row].Value = 0;
		sprPLAccount_Sheet1.Cells[120, row].Value = 0;
		sprPLAccount_Sheet1.Cells[121, row].Value = 0;
		sprPLAccount_Sheet1.Cells[122, row].Value = 0;
		sprPLAccount_Sheet1.Cells[123, row].Value = 0;
		sprPLAccount_Sheet1.Cells[125, row].Value = 0;
		sprPLAccount_Sheet1.Cells[126, row].Value = 0;
		sprPLAccount_Sheet1.Cells[127, row].Value = 0;
		sprPLAccount_Sheet1.Cells[128, row].Value = 0;
		sprPLAccount_Sheet1.Cells[129, row].Value = 0;
		sprPLAccount_Sheet1.Cells[130, row].Value = 0;
		sprPLAccount_Sheet1.Cells[132, row].Value = 0;
		sprPLAccount_Sheet1.Cells[133, row].Value = 0;
		sprPLAccount_Sheet1.Cells[134, row].Value = 0;
		sprPLAccount_Sheet1.Cells[135, row].Value = 0;
		sprPLAccount_Sheet1.Cells[136, row].Value = 0;
		sprPLAccount_Sheet1.Cells[137, row].Value = 0;
		sprPLAccount_Sheet1.Cells[140, row].Value = 0;
		sprPLAccount_Sheet1.Cells[141, row].Value = 0;
		sprPLAccount_Sheet1.Cells[142, row].Value = 0;
		// Inside this checked block, integer arithmetic and narrowing casts such as (short)(Count
		// - 1) throw OverflowException when out of range, so a table with more than 32768 rows
		// fails the cast. The Val results are doubles and are not affected.
		checked
		{
			// Pairs each book-of-account row with its business record by assessee, AY and serial
			// number (B.BussSrNo to A.SrNo), limited to the current AY and assessee. The AY is
			// concatenated into the SQL text in quotes and the assessee number without quotes.
			TPITRMod1.strsql = "Select B.CashRecp44AD,B.CashRecp44ADA,B.TotalTurnOver,B.AccountGTO,B.Account6per,B.DeemedProfit,B.NetProfit44AD,B.GrossReceipts,B.GrossReceiptsacPayee,B.GrossProfit,B.Expences,B.NetProfitBooksNotMaintained,B.GTO6PerAbove,B.GTO8PerAbove, A.Business,A.AuditSection from BookAccountDetails as B inner Join  BusinessProfessionDetails as A on A.AssesseeNo=B.AssesseeNo where A.AssesseeNo=B.AssesseeNo and A.AY=B.AY and A.SrNo=B.BussSrNo and A.AY='" + TPITRMod1.strAY + "' and A.AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " ";
			// The loop reads the result by column name, so every name used below must appear in
			// this select list.
			DataTable dataTable = Connect.GetTable(TPITRMod1.strsql);
			// With no matching rows this is -1, so the loop body never runs and the accumulators
			// stay at zero.
			short lastRow = (short)(dataTable.Rows.Count - 1);
			// The counter is a short to match lastRow, and its increment opts out of overflow
			// checking with unchecked.
			for (short i = 0; i <= lastRow; i = (short)unchecked((short)(i + 1)))
			{
				// Upper-casing lets the exact, case-sensitive comparisons below match the labels
				// whatever case they were stored in. AuditSection further down is not upper-cased,
				// so its comparisons need the exact stored case.
				string business = Strings.UCase(dataTable.Rows[i]["Business"].ToString());
				// Each row goes to at most one branch. 44AD rows fill rows 109 to 115, 44ADA rows
				// fill rows 118 to 122, and 44AE rows add nothing. Any other row is sorted by its
				// AuditSection.
				if (Operators.CompareString(business, "44AD DETAILS", TextCompare: false) == 0)
				{
					// Conversion.Val turns the cell's current value and the column text into
					// doubles. A DBNull column, whose ToString is empty, or text without a leading
					// number counts as 0 instead of throwing.
					sprPLAccount_Sheet1.Cells[109, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[109, row].Value) + Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString());
					sprPLAccount_Sheet1.Cells[110, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[110, row].Value) + Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					// The larger of TotalTurnOver and GrossReceipts is the base, and the account
					// and cash receipts are subtracted from it. For example, TotalTurnOver 500,
					// GrossReceipts 800, AccountGTO 300 and CashRecp44AD 100 add 800 - 300 - 100 =
					// 400 to row 111. When the two totals are equal, the else branch uses
					// TotalTurnOver.
					if (Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[111, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[111, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44AD"].ToString());
					}
					// Row 114 gets the larger of Account6per and GTO6PerAbove. On a tie the else
					// branch adds GTO6PerAbove, which is the same amount. For example, 60 and 75
					// add 75.
					if (Conversion.Val(dataTable.Rows[i]["Account6per"].ToString()) > Conversion.Val(dataTable.Rows[i]["GTO6PerAbove"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[114, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[i]["Account6per"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[114, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[i]["GTO6PerAbove"].ToString());
					}
					// Row 115 uses the same larger-of rule with DeemedProfit against GTO8PerAbove,
					// so 120 and 90 add 120.
					if (Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dataTable.Rows[i]["GTO8PerAbove"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[115, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[115, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[i]["GTO8PerAbove"].ToString());
					}
				}
				else if (Operators.CompareString(business, "44ADA DETAILS", TextCompare: false) == 0)
				{
					// 44ADA rows use the same account, cash and remainder split as 44AD rows, with
					// CashRecp44ADA as the cash column and rows 118 to 120 as targets.
					sprPLAccount_Sheet1.Cells[118, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[118, row].Value) + Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString());
					sprPLAccount_Sheet1.Cells[119, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[119, row].Value) + Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					if (Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) < Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()))
					{
						sprPLAccount_Sheet1.Cells[120, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[120, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[i]["TotalTurnOver"].ToString()) - Conversion.Val(dataTable.Rows[i]["AccountGTO"].ToString()) - Conversion.Val(dataTable.Rows[i]["CashRecp44ADA"].ToString());
					}
					// Row 122 gets the larger of DeemedProfit and NetProfit44AD. Row 121 is never
					// written by this loop and only receives the FinPLFirm amount later.
					if (Conversion.Val(dataTable.Rows[i]["DeemedProfit"].ToString()) > Conversion.Val(dataTable.Rows[i]["NetProfit44AD"].ToString()))
					{
						// The column name differs from DeemedProfit only in case. DataTable column
						// lookup by name falls back to a case-insensitive match, so this reads the
						// same column.
						sprPLAccount_Sheet1.Cells[122, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[i]["Deemedprofit"].ToString());
					}
					else
					{
						sprPLAccount_Sheet1.Cells[122, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[i]["NetProfit44AD"].ToString());
					}
				}
				else if (Operators.CompareString(business, "44AE DETAILS", TextCompare: false) != 0)
				{
					// Reached for rows whose Business is none of 44AD, 44ADA or 44AE. AuditSection
					// then picks the business rows 126 to 129 or the profession rows 133 to 136,
					// and a row matching neither label adds nothing.
					string auditSection = dataTable.Rows[i]["AuditSection"].ToString();
					if (Operators.CompareString(auditSection, "Business not u/s 44AD", TextCompare: false) == 0)
					{
						// Business rows add account-payee receipts to row 126, other receipts to
						// row 127, gross profit to row 128 and expenses to row 129.
						sprPLAccount_Sheet1.Cells[126, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[126, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						// Other receipts are derived as GrossReceipts minus GrossReceiptsacPayee.
						// For example, 1000 and 650 add 350 here, while row 126 above gets 650.
						sprPLAccount_Sheet1.Cells[127, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[127, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[128, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[128, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossProfit"].ToString());
						sprPLAccount_Sheet1.Cells[129, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[129, row].Value) + Conversion.Val(dataTable.Rows[i]["Expences"].ToString());
					}
					else if (Operators.CompareString(auditSection, "Profession not u/s 44ADA", TextCompare: false) == 0)
					{
						// The same four figures as the business branch, written to rows 133 to 136
						// instead.
						sprPLAccount_Sheet1.Cells[133, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[133, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[134, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[134, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossReceipts"].ToString()) - Conversion.Val(dataTable.Rows[i]["GrossReceiptsacPayee"].ToString());
						sprPLAccount_Sheet1.Cells[135, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[135, row].Value) + Conversion.Val(dataTable.Rows[i]["GrossProfit"].ToString());
						sprPLAccount_Sheet1.Cells[136, row].Value = Conversion.Val(sprPLAccount_Sheet1.Cells[136, row].Value) + Conversion.Val(dataTable.Rows[i]["Expences"].ToString());
					}
				}
			}
			// From here on, the financial year strFY selects the FinPLFirm rows, not the
			// assessment year used above.
			TPITRMod1.strsql = "SELECT count(*) FROM FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "'";
			// The scalar result is turned into text and parsed with Val, so an empty value counts
			// as zero. With no FinPLFirm rows, the handlers still run on the loop totals and the
			// method returns early. The manufacturing and trading cells and the detail tables then
			// keep whatever they held before, because nothing has cleared them yet.
			if ((short)Math.Round(Conversion.Val(Connect.Getsqlvalue(TPITRMod1.strsql, null).ToString())) <= 0)
			{
				sprManu_Ac_Ind_Change(null, null);
				sprTrading_Change(null, null);
				sprPLAccount_Change(null, null);
				return;
			}
			// Every column is a SUM over all FinPLFirm rows for the assessee and year, so several
			// businesses collapse into the single row 0 read below. A SUM over only NULLs comes
			// back as DBNull, whose empty text Val turns into 0.
			TPITRMod1.strsql = "SELECT SUM(SaleOfGoods) AS SaleOfGoods, SUM(SaleOfService) AS SaleOfService, SUM(OtherOperatingRevenue) AS OtherOperatingRevenue, SUM(UnionExciseDuty) AS UnionExciseDuty, SUM(ServiceTax) AS ServiceTax,SUM(VATSalesTax) AS VATSalesTax, SUM(AnyOtherTax) AS AnyOtherTax, SUM(RentOI) AS RentOI, SUM(CommissionOI) AS CommissionOI, SUM(DividendOI) AS DividendOI, SUM(InterestOI)  AS InterestOI,SUM(ProfitOnFixdAssetOI) AS ProfitOnFixdAssetOI, SUM(ProfitOnSaleOfInvestmentOI) AS ProfitOnSaleOfInvestmentOI, SUM(ProfitOnSaleOfOtherInvestmentOI) AS ProfitOnSaleOfOtherInvestmentOI, SUM(ProfitOnCurrFluctationOI) AS ProfitOnCurrFluctationOI, SUM(ProfitOnAgriIncome) AS ProfitOnAgriIncome, SUM(ProfitOnAnyOtherIncome) AS ProfitOnAnyOtherIncome, SUM(RawMaterialCS) AS RawMaterialCS,SUM(WorkInProgressCS) AS WorkInProgressCS, SUM(FinishedGoodsCS) AS FinishedGoodsCS, SUM(RawMaterialOS) AS RawMaterialOS, SUM(WorkInProgressOS) AS WorkInProgressOS, SUM(FinishedGoodsOS) AS FinishedGoodsOS,SUM(Purchases) AS Purchases, SUM(CustomDuty) AS CustomDuty, SUM(CounterVailingDuty) AS CounterVailingDuty, SUM(SplAdditionalDuty) AS SplAdditionalDuty,SUM(UnionExciseDutyDT) AS UnionExciseDutyDT, SUM(ServiceTaxDT) AS ServiceTaxDT, SUM(VatSalesTaxDT) AS VatSalesTaxDT, SUM(AnyOtherTaxDT) AS AnyOtherTaxDT, SUM(Freight) AS Freight,SUM(ConsumptionToStores) AS ConsumptionToStores, SUM(PowerAndFuels) AS PowerAndFuels, SUM(Rent) AS Rent, SUM(RepairToBuilding) AS RepairToBuilding, SUM(RepairToMachinery) AS RepairToMachinery,SUM(SalariesAndWages) AS SalariesAndWages, SUM(Bonus) AS Bonus, SUM(ReimbursementOfMedicalExpense) AS ReimbursementOfMedicalExpense, SUM(LeaveEncashment)  AS LeaveEncashment, SUM(LeaveTravelBenefit) AS LeaveTravelBenefit, SUM(ContSupernnuationFund) AS ContSupernnuationFund, SUM(ContProvidentFund) AS ContProvidentFund, SUM(ContGratuityFund) AS ContGratuityFund,SUM(ContOtherFund) AS ContOtherFund, SUM(AnyOtherBenefitToEmp) AS AnyOtherBenefitToEmp, SUM(MedicalInsurance) AS MedicalInsurance, SUM(LifeInsurance) AS LifeInsurance, SUM(KeymanInsurance) AS KeymanInsurance, SUM(OtherInsurance) AS OtherInsurance, SUM(WorkMenStaffExpense) AS WorkMenStaffExpense, SUM(Entertainment) AS Entertainment, SUM(Hospitality) AS Hospitality,SUM(Conference) AS Conference, SUM(SalesPromotion) AS SalesPromotion, SUM(Advertisement) AS Advertisement, SUM(CommissionForeignComp) AS CommissionForeignComp,SUM(CommissionOther) AS CommissionOther, SUM(RoyaltyForeignComp) AS RoyaltyForeignComp, SUM(RoyaltyOther) AS RoyaltyOther, SUM(ConsultForeignComp) AS ConsultForeignComp, SUM(ConsultOther)  AS ConsultOther,SUM(HotelLodging) AS HotelLodging, SUM(TravellingExpense) AS TravellingExpense, SUM(ForeignTravellingExpense) AS ForeignTravellingExpense, SUM(ConveyanceExpense)  AS ConveyanceExpense, SUM(TelephoneExpense) AS TelephoneExpense, SUM(GuestHouseExpense) AS GuestHouseExpense, SUM(ClubExpense) AS ClubExpense, SUM(FestivalExpense) AS FestivalExpense,SUM(Scholarship) AS Scholarship, SUM(Gift) AS Gift, SUM(Donation) AS Donation, SUM(UnionExciseDutyGT) AS UnionExciseDutyGT, SUM(ServiceTaxGT) AS ServiceTaxGT, SUM(VatSalesGT) AS VatSalesGT,SUM(CessGT) AS CessGT, SUM(AnyOtherCessGT) AS AnyOtherCessGT, SUM(AuditFee) AS AuditFee, SUM(OtherExpenses) AS OtherExpenses, SUM(BadDebts) AS BadDebts, SUM(BadDebtOneLakhMore)AS BadDebtOneLakhMore,SUM(BadDebtOneLakhLess) AS BadDebtOneLakhLess, SUM(ProvisoForDoubtfulDebt) AS ProvisoForDoubtfulDebt, SUM(OtherProvision) AS OtherProvision, SUM(InterestForeignComp) AS InterestForeignComp,SUM(InterstOthers) AS InterstOthers, SUM(Depreciation) AS Depreciation, SUM(CurrentTaxProvision) AS CurrentTaxProvision, SUM(DeferredTaxProvision) AS DeferredTaxProvision,SUM(BFLossesFrmPreviousYr) AS BFLossesFrmPreviousYr, SUM(ReservedAndSurplus) AS ReservedAndSurplus, SUM(SalaryRenumeration) AS SalaryRenumeration,SUM(InterestAmountInindia) AS InterestAmountInindia , SUM(InterestOthersInIndia) AS InterestOthersInIndia,SUM(GrossReceiptsAcc) AS GrossReceiptsAcc, SUM(GrossReceiptsOth) AS GrossReceiptsOth, SUM(GrossExpenses) AS GrossExpenses,sum(GrossProfit) as GrossProfit, SUM(NetProfit) AS NetProfit,SUM(CGST) AS CGST,sum(SGST) as SGST,sum(IGST) as IGST,sum(UGST) as UGST,sum(CGSTOnPurchase) as CGSTOnPurchase,sum(SGSTOnPurchase) as SGSTOnPurchase,sum(IGSTOnPurchase) as IGSTOnPurchase,sum(UGSTOnPurchase) as UGSTOnPurchase,sum(CGSTPaid) as CGSTPaid,sum(SGSTPaid) as SGSTPaid,sum(IGSTPaid) as IGSTPaid,sum(UGSTPaid) as UGSTPaid,SUM(WhetherCompesionatAmtPaid) AS WhetherCompesionatAmtPaid,sum(GrossReceiptsProfession) as GrossReceiptsProfession,sum(GrossProfitProfession) as GrossProfitProfession,sum(GrossProfession) as GrossProfession, sum(ExpencesPYProfession) as ExpencesPYProfession,sum(manu_Purchase) as manu_Purchase ,sum(manu_DirectWages) as manu_DirectWages,sum(manu_Carriageinward) as manu_Carriageinward,sum(manu_Power) as manu_Power,sum(manu_OtherDirect) as manu_OtherDirect,sum(manu_Indirectwages) as manu_Indirectwages,sum(manu_FactoryRent) as manu_FactoryRent,sum(manu_FactoryInsu) as manu_FactoryInsu,sum(manu_FactoryFuel) as manu_FactoryFuel,sum(manu_FactoryGen) as manu_FactoryGen,sum(manu_Depreciation) as manu_Depreciation,sum(tra_Carriageinward) as tra_Carriageinward,sum(tra_power) as tra_power,sum(tra_otherExpe) as tra_otherExpe,sum(PL_44AD_acgr) as PL_44AD_acgr,sum(PL_44AD_Cash) as PL_44AD_Cash,sum(PL_44AD_othgr) as PL_44AD_othgr,sum(PL_44AD_6per) as PL_44AD_6per,sum(PL_44AD_8per) as PL_44AD_8per,sum(PL_44ADA_gr) as PL_44ADA_gr,sum(PL_44ADA_acgr) as PL_44ADA_acgr,sum(PL_44ADA_Cash) as PL_44ADA_Cash,sum(PL_44ADA_othgr) as PL_44ADA_othgr,sum(PL_44ADA)as PL_44ADA,sum(PL_44AEgr) as PL_44AEgr,sum(PL_profe_gr_ac) as PL_profe_gr_ac,sum(PL_spe_gr) as PL_spe_gr,sum(PL_spe_profit) as PL_spe_profit,sum(PL_spe_exp) as PL_spe_exp,sum(Inv_FMV) as Inv_FMV,sum(IntraDayTurnover) as IntraDayTurnover,sum(IntraDayIncome) as IntraDayIncome FROM FinPLFirm WHERE AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " AND FY='" + TPITRMod1.strFY + "'";
			dataTable = Connect.GetTable(TPITRMod1.strsql);
			// This exit skips the handler calls at the end, unlike the early exit above.
			if (dataTable.Rows.Count <= 0)
			{
				return;
			}
			// Fills the manufacturing sheet with opening stocks, manufacturing costs and closing
			// stocks, each taken from its summed column and placed at a fixed row. Rows 3, 6, 10,
			// 11 and 18 to 20 are not written here.
			sprManuAc_Sheet1.Cells[1, row].Value = Conversion.Val(dataTable.Rows[0]["RawMaterialOS"].ToString());
			sprManuAc_Sheet1.Cells[2, row].Value = Conversion.Val(dataTable.Rows[0]["WorkInProgressOS"].ToString());
			sprManuAc_Sheet1.Cells[4, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Purchase"].ToString());
			sprManuAc_Sheet1.Cells[5, row].Value = Conversion.Val(dataTable.Rows[0]["manu_DirectWages"].ToString());
			sprManuAc_Sheet1.Cells[7, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Carriageinward"].ToString());
			sprManuAc_Sheet1.Cells[8, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Power"].ToString());
			sprManuAc_Sheet1.Cells[9, row].Value = Conversion.Val(dataTable.Rows[0]["manu_OtherDirect"].ToString());
			sprManuAc_Sheet1.Cells[12, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Indirectwages"].ToString());
			sprManuAc_Sheet1.Cells[13, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryRent"].ToString());
			sprManuAc_Sheet1.Cells[14, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryInsu"].ToString());
			sprManuAc_Sheet1.Cells[15, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryFuel"].ToString());
			sprManuAc_Sheet1.Cells[16, row].Value = Conversion.Val(dataTable.Rows[0]["manu_FactoryGen"].ToString());
			sprManuAc_Sheet1.Cells[17, row].Value = Conversion.Val(dataTable.Rows[0]["manu_Depreciation"].ToString());
			sprManuAc_Sheet1.Cells[21, row].Value = Conversion.Val(dataTable.Rows[0]["RawMaterialCS"].ToString());
			sprManuAc_Sheet1.Cells[22, row].Value = Conversion.Val(dataTable.Rows[0]["WorkInProgressCS"].ToString());
			// Revenue lines of the trading sheet. The value in row 4 also decides whether the
			// detail table just below is loaded.
			sprTrading_Sheet1.Cells[2, row].Value = Conversion.Val(dataTable.Rows[0]["SaleOfGoods"].ToString());
			sprTrading_Sheet1.Cells[3, row].Value = Conversion.Val(dataTable.Rows[0]["SaleOfService"].ToString());
			sprTrading_Sheet1.Cells[4, row].Value = Conversion.Val(dataTable.Rows[0]["OtherOperatingRevenue"].ToString());
			// The table is cleared on every call that reaches this point, so rows from a previous
			// assessee or year are dropped even when no new details are loaded.
			dtPL_TR_OOR.Clear();
			// Details are loaded only when the summed OtherOperatingRevenue is non-zero. A zero or
			// empty sum leaves the table empty.
			if (Conversion.Val(dataTable.Rows[0]["OtherOperatingRevenue"].ToString()) != 0.0)
			{
				// Selects the detail lines stored under this header for businesses that also
				// appear in FinPLFirm for the same assessee and year. Here the assessee number is
				// quoted as a string, unlike in the subquery.
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other operating revenues-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					// Uses the same cast-to-short bound as the main loop. An empty result gives -1
					// and adds no rows.
					short lastDetail = (short)(dt1.Rows.Count - 1);
					// intM is a member of the form rather than a local, so after the loop it holds
					// the number of detail rows read.
					for (intM = 0; intM <= lastDetail; intM++)
					{
						// NewRow takes the schema of dtPL_TR_OOR, so that table must already
						// define AssesseeNo, AY, Description, Col1, Col2 and ITRType, or the
						// assignments below throw.
						DataRow detailRow = dtPL_TR_OOR.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						// The label is the Tag on column 5 of trading row 4, the same row whose
						// total sits in column 6.
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[4, 5].Tag);
						// Col1 holds the detail line's text, read from the column spelled
						// Discription, and Col2 holds its amount parsed with Val, so a blank
						// amount is stored as 0.
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						// Each detail row is stamped ITR-5 and with the AY, although the lookup
						// itself used the FY.
						detailRow["ITRType"] = "ITR-5";
						dtPL_TR_OOR.Rows.Add(detailRow);
					}
				}
			}
			// The remaining trading lines come from GrossProfession, the duties and taxes on
			// sales, the GST parts, stocks, purchases and direct expenses.
			sprTrading_Sheet1.Cells[6, row].Value = Conversion.Val(dataTable.Rows[0]["GrossProfession"].ToString());
			sprTrading_Sheet1.Cells[8, row].Value = Conversion.Val(dataTable.Rows[0]["UnionExciseDuty"].ToString());
			sprTrading_Sheet1.Cells[9, row].Value = Conversion.Val(dataTable.Rows[0]["ServiceTax"].ToString());
			sprTrading_Sheet1.Cells[10, row].Value = Conversion.Val(dataTable.Rows[0]["VATSalesTax"].ToString());
			sprTrading_Sheet1.Cells[11, row].Value = Conversion.Val(dataTable.Rows[0]["CGST"].ToString());
			sprTrading_Sheet1.Cells[12, row].Value = Conversion.Val(dataTable.Rows[0]["SGST"].ToString());
			sprTrading_Sheet1.Cells[13, row].Value = Conversion.Val(dataTable.Rows[0]["IGST"].ToString());
			sprTrading_Sheet1.Cells[14, row].Value = Conversion.Val(dataTable.Rows[0]["UGST"].ToString());
			sprTrading_Sheet1.Cells[15, row].Value = Conversion.Val(dataTable.Rows[0]["AnyOtherTax"].ToString());
			sprTrading_Sheet1.Cells[18, row].Value = Conversion.Val(dataTable.Rows[0]["FinishedGoodsCS"].ToString());
			sprTrading_Sheet1.Cells[20, row].Value = Conversion.Val(dataTable.Rows[0]["FinishedGoodsOS"].ToString());
			sprTrading_Sheet1.Cells[21, row].Value = Conversion.Val(dataTable.Rows[0]["Purchases"].ToString());
			sprTrading_Sheet1.Cells[23, row].Value = Conversion.Val(dataTable.Rows[0]["tra_Carriageinward"].ToString());
			sprTrading_Sheet1.Cells[24, row].Value = Conversion.Val(dataTable.Rows[0]["tra_power"].ToString());
			sprTrading_Sheet1.Cells[25, row].Value = Conversion.Val(dataTable.Rows[0]["tra_otherExpe"].ToString());
			// This table is handled like other operating revenue: it is cleared, then filled only
			// when the tra_otherExpe total is non-zero.
			dtPL_TR_ODE.Clear();
			if (Conversion.Val(dataTable.Rows[0]["tra_otherExpe"].ToString()) != 0.0)
			{
				// Uses the same query shape as the revenue details, under the header for other
				// direct expenses, with labels taken from the Tag of trading row 25.
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other direct expenses-Trading' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_TR_ODE.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprTrading_Sheet1.Cells[25, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_TR_ODE.Rows.Add(detailRow);
					}
				}
			}
			// Duties and taxes on purchases, including the four GST input parts, go to rows 28 to
			// 38.
			sprTrading_Sheet1.Cells[28, row].Value = Conversion.Val(dataTable.Rows[0]["CustomDuty"].ToString());
			sprTrading_Sheet1.Cells[29, row].Value = Conversion.Val(dataTable.Rows[0]["CounterVailingDuty"].ToString());
			sprTrading_Sheet1.Cells[30, row].Value = Conversion.Val(dataTable.Rows[0]["SplAdditionalDuty"].ToString());
			sprTrading_Sheet1.Cells[31, row].Value = Conversion.Val(dataTable.Rows[0]["UnionExciseDutyDT"].ToString());
			sprTrading_Sheet1.Cells[32, row].Value = Conversion.Val(dataTable.Rows[0]["ServiceTaxDT"].ToString());
			sprTrading_Sheet1.Cells[33, row].Value = Conversion.Val(dataTable.Rows[0]["VatSalesTaxDT"].ToString());
			sprTrading_Sheet1.Cells[34, row].Value = Conversion.Val(dataTable.Rows[0]["CGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[35, row].Value = Conversion.Val(dataTable.Rows[0]["SGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[36, row].Value = Conversion.Val(dataTable.Rows[0]["IGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[37, row].Value = Conversion.Val(dataTable.Rows[0]["UGSTOnPurchase"].ToString());
			sprTrading_Sheet1.Cells[38, row].Value = Conversion.Val(dataTable.Rows[0]["AnyOtherTaxDT"].ToString());
			// Intraday turnover and income go to rows 42 and 43, the last trading cells written.
			sprTrading_Sheet1.Cells[42, row].Value = Conversion.Val(dataTable.Rows[0]["IntraDayTurnover"].ToString());
			sprTrading_Sheet1.Cells[43, row].Value = Conversion.Val(dataTable.Rows[0]["IntraDayIncome"].ToString());
			// From here the P&L sheet is mostly written through Text, with the Val result turned
			// back into a string. The earlier sheets and interest rows 93 to 97 receive Value
			// instead. In both cases the cell shows the parsed number, not the raw column text.
			sprPLAccount_Sheet1.Cells[2, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[3, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionOI"].ToString()));
			sprPLAccount_Sheet1.Cells[4, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["DividendOI"].ToString()));
			sprPLAccount_Sheet1.Cells[5, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["InterestOI"].ToString()));
			sprPLAccount_Sheet1.Cells[6, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnFixdAssetOI"].ToString()));
			sprPLAccount_Sheet1.Cells[7, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnSaleOfInvestmentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[8, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnSaleOfOtherInvestmentOI"].ToString()));
			sprPLAccount_Sheet1.Cells[9, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnCurrFluctationOI"].ToString()));
			sprPLAccount_Sheet1.Cells[10, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Inv_FMV"].ToString()));
			sprPLAccount_Sheet1.Cells[11, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnAgriIncome"].ToString()));
			sprPLAccount_Sheet1.Cells[12, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProfitOnAnyOtherIncome"].ToString()));
			// Cleared before the check, as with the other detail tables.
			dtPL_AOI.Clear();
			// This test is on the raw text, not on the number. A DBNull sum gives empty text and
			// skips the query, while a sum of zero is still non-empty text and loads the details.
			if (Operators.CompareString(dataTable.Rows[0]["ProfitOnAnyOtherIncome"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Any other income-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_AOI.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						// Detail rows are labelled from the Tag on P&L row 12, where the
						// any-other-income total was just written.
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[12, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_AOI.Rows.Add(detailRow);
					}
				}
			}
			// Expense lines of the P&L sheet, from freight through employee benefits. Rows 13, 14,
			// 21 and 32 are not written.
			sprPLAccount_Sheet1.Cells[15, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Freight"].ToString()));
			sprPLAccount_Sheet1.Cells[16, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsumptionToStores"].ToString()));
			sprPLAccount_Sheet1.Cells[17, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["PowerAndFuels"].ToString()));
			sprPLAccount_Sheet1.Cells[18, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Rent"].ToString()));
			sprPLAccount_Sheet1.Cells[19, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RepairToBuilding"].ToString()));
			sprPLAccount_Sheet1.Cells[20, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RepairToMachinery"].ToString()));
			sprPLAccount_Sheet1.Cells[22, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalariesAndWages"].ToString()));
			sprPLAccount_Sheet1.Cells[23, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Bonus"].ToString()));
			sprPLAccount_Sheet1.Cells[24, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ReimbursementOfMedicalExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[25, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LeaveEncashment"].ToString()));
			sprPLAccount_Sheet1.Cells[26, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LeaveTravelBenefit"].ToString()));
			sprPLAccount_Sheet1.Cells[27, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContSupernnuationFund"].ToString()));
			sprPLAccount_Sheet1.Cells[28, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContProvidentFund"].ToString()));
			sprPLAccount_Sheet1.Cells[29, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContGratuityFund"].ToString()));
			sprPLAccount_Sheet1.Cells[30, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ContOtherFund"].ToString()));
			sprPLAccount_Sheet1.Cells[31, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AnyOtherBenefitToEmp"].ToString()));
			// Row 34 gets the summed amount as unparsed text, and row 33 gets a Yes or No flag
			// derived from it. For example, 2500 gives Yes, while 0, a negative sum or an empty
			// value gives No.
			sprPLAccount_Sheet1.Cells[34, row].Text = dataTable.Rows[0]["WhetherCompesionatAmtPaid"].ToString();
			if (Conversion.Val(dataTable.Rows[0]["WhetherCompesionatAmtPaid"].ToString()) > 0.0)
			{
				sprPLAccount_Sheet1.Cells[33, row].Text = "Yes";
			}
			else
			{
				sprPLAccount_Sheet1.Cells[33, row].Text = "No";
			}
			// Insurance, staff, hospitality, promotion, commission, royalty, consultancy and
			// general expense lines, each taken from its summed column at a fixed row.
			sprPLAccount_Sheet1.Cells[36, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["MedicalInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[37, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["LifeInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[38, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["KeymanInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[39, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherInsurance"].ToString()));
			sprPLAccount_Sheet1.Cells[41, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["WorkMenStaffExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[42, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Entertainment"].ToString()));
			sprPLAccount_Sheet1.Cells[43, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Hospitality"].ToString()));
			sprPLAccount_Sheet1.Cells[44, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Conference"].ToString()));
			sprPLAccount_Sheet1.Cells[45, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalesPromotion"].ToString()));
			sprPLAccount_Sheet1.Cells[46, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Advertisement"].ToString()));
			sprPLAccount_Sheet1.Cells[48, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[49, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CommissionOther"].ToString()));
			sprPLAccount_Sheet1.Cells[52, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RoyaltyForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[53, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["RoyaltyOther"].ToString()));
			sprPLAccount_Sheet1.Cells[56, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsultForeignComp"].ToString()));
			sprPLAccount_Sheet1.Cells[57, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConsultOther"].ToString()));
			sprPLAccount_Sheet1.Cells[59, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["HotelLodging"].ToString()));
			sprPLAccount_Sheet1.Cells[60, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TravellingExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[61, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ForeignTravellingExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[62, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ConveyanceExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[63, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["TelephoneExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[64, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["GuestHouseExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[65, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ClubExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[66, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["FestivalExpense"].ToString()));
			sprPLAccount_Sheet1.Cells[67, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Scholarship"].ToString()));
			sprPLAccount_Sheet1.Cells[68, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Gift"].ToString()));
			sprPLAccount_Sheet1.Cells[69, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Donation"].ToString()));
			// Taxes and cesses paid, with the four GST parts at rows 75 to 78.
			sprPLAccount_Sheet1.Cells[71, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["UnionExciseDutyGT"].ToString()));
			sprPLAccount_Sheet1.Cells[72, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ServiceTaxGT"].ToString()));
			sprPLAccount_Sheet1.Cells[73, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["VatSalesGT"].ToString()));
			sprPLAccount_Sheet1.Cells[74, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CessGT"].ToString()));
			sprPLAccount_Sheet1.Cells[75, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[76, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[77, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["IGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[78, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["UGSTPaid"].ToString()));
			sprPLAccount_Sheet1.Cells[79, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AnyOtherCessGT"].ToString()));
			// Audit fee and salary remuneration go to rows 81 and 82, just above the
			// other-expenses line.
			sprPLAccount_Sheet1.Cells[81, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["AuditFee"].ToString()));
			sprPLAccount_Sheet1.Cells[82, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["SalaryRenumeration"].ToString()));
			dtPL_OthEx.Clear();
			// The breakdown is loaded before row 83 is written. Like the any-other-income check,
			// this only asks whether the summed text is non-empty, so a zero total still runs the
			// query.
			if (Operators.CompareString(dataTable.Rows[0]["OtherExpenses"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Other Expences-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_OthEx.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						// Labels come from the Tag of row 83, the row that receives the
						// OtherExpenses total right after this block.
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[83, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_OthEx.Rows.Add(detailRow);
					}
				}
			}
			sprPLAccount_Sheet1.Cells[83, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherExpenses"].ToString()));
			dtPL_BadD.Clear();
			// Handled like other expenses, with labels taken from the Tag of row 84 and the total
			// written to that row afterwards.
			if (Operators.CompareString(dataTable.Rows[0]["BadDebts"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * From FinAmountDetails Where AssesseeNo='" + TPITRMod1.intAssesseeNo.ToString() + "' AND FY='" + TPITRMod1.strFY + "' AND Header='Bad debts-PL Account' and Businessname in (select BusinessName from FinPLFirm where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and FY='" + TPITRMod1.strFY + "')";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					i = 0;
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_BadD.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[84, 5].Tag);
						detailRow["Col1"] = dt1.Rows[intM]["Discription"].ToString();
						detailRow["Col2"] = Conversion.Val(dt1.Rows[intM]["Amount"].ToString());
						detailRow["ITRType"] = "ITR-5";
						dtPL_BadD.Rows.Add(detailRow);
					}
				}
			}
			sprPLAccount_Sheet1.Cells[84, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebts"].ToString()));
			// Row 85 is written before the check below because that check reads this cell back
			// rather than the data row.
			sprPLAccount_Sheet1.Cells[85, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebtOneLakhMore"].ToString()));
			dtPL_OthBadD.Clear();
			// These details come from IT_TablePrint rows whose Description is PLBaddbts, not from
			// FinAmountDetails. The AY column of that table is compared with TPITRMod1.strFY.
			if (Conversion.Val(RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, row].Value)) != 0.0)
			{
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo.ToString() + " and AY='" + TPITRMod1.strFY + "' and Description='PLBaddbts'";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				if (dt1.Rows.Count > 0)
				{
					short lastDetail = (short)(dt1.Rows.Count - 1);
					for (intM = 0; intM <= lastDetail; intM++)
					{
						DataRow detailRow = dtPL_OthBadD.NewRow();
						detailRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						detailRow["AY"] = TPITRMod1.strAY;
						detailRow["Description"] = RuntimeHelpers.GetObjectValue(sprPLAccount_Sheet1.Cells[85, 5].Tag);
						// The columns are shifted: Col1 stays, source Col3 to Col10 become Col2 to
						// Col9, and source Col2 moves to Col10. Only Col7 passes through
						// TPITRMod1.EncodeState, and none of the values is parsed as a number.
						detailRow["Col1"] = dt1.Rows[intM]["Col1"].ToString();
						detailRow["Col2"] = dt1.Rows[intM]["Col3"].ToString();
						detailRow["Col3"] = dt1.Rows[intM]["Col4"].ToString();
						detailRow["Col4"] = dt1.Rows[intM]["Col5"].ToString();
						detailRow["Col5"] = dt1.Rows[intM]["Col6"].ToString();
						detailRow["Col6"] = dt1.Rows[intM]["Col7"].ToString();
						detailRow["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
						detailRow["Col8"] = dt1.Rows[intM]["Col9"].ToString();
						detailRow["Col9"] = dt1.Rows[intM]["Col10"].ToString();
						detailRow["Col10"] = dt1.Rows[intM]["Col2"].ToString();
						detailRow["ITRType"] = "ITR-5";
						dtPL_OthBadD.Rows.Add(detailRow);
					}
				}
			}
			// Remaining bad-debt and provision lines.
			sprPLAccount_Sheet1.Cells[86, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BadDebtOneLakhLess"].ToString()));
			sprPLAccount_Sheet1.Cells[88, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ProvisoForDoubtfulDebt"].ToString()));
			sprPLAccount_Sheet1.Cells[89, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["OtherProvision"].ToString()));
			sprPLAccount_Sheet1.Cells[93, row].Value = Conversion.Val(dataTable.Rows[0]["InterestForeignComp"].ToString());
			sprPLAccount_Sheet1.Cells[94, row].Value = Conversion.Val(dataTable.Rows[0]["InterstOthers"].ToString());
			sprPLAccount_Sheet1.Cells[96, row].Value = Conversion.Val(dataTable.Rows[0]["InterestAmountInindia"].ToString());
			sprPLAccount_Sheet1.Cells[97, row].Value = Conversion.Val(dataTable.Rows[0]["InterestOthersInIndia"].ToString());
			// Depreciation, the current and deferred tax provisions, brought-forward losses and
			// reserves go to rows 99 to 106.
			sprPLAccount_Sheet1.Cells[99, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["Depreciation"].ToString()));
			sprPLAccount_Sheet1.Cells[101, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["CurrentTaxProvision"].ToString()));
			sprPLAccount_Sheet1.Cells[102, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["DeferredTaxProvision"].ToString()));
			sprPLAccount_Sheet1.Cells[104, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["BFLossesFrmPreviousYr"].ToString()));
			sprPLAccount_Sheet1.Cells[106, row].Text = Conversions.ToString(Conversion.Val(dataTable.Rows[0]["ReservedAndSurplus"].ToString()));
			// Each summary cell adds its FinPLFirm sum onto what the business loop accumulated
			// there, and the result is written as Text. For example, if two 44AD rows put 300 and
			// 200 into row 109 and PL_44AD_acgr sums to 50, row 109 ends at 550.
			sprPLAccount_Sheet1.Cells[109, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[109, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_acgr"].ToString()));
			sprPLAccount_Sheet1.Cells[110, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[110, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_Cash"].ToString()));
			sprPLAccount_Sheet1.Cells[111, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[111, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_othgr"].ToString()));
			// Rows 114 and 115 add the PL_44AD_6per and PL_44AD_8per sums onto the larger-of
			// amounts chosen in the loop.
			sprPLAccount_Sheet1.Cells[114, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[114, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_6per"].ToString()));
			sprPLAccount_Sheet1.Cells[115, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[115, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44AD_8per"].ToString()));
			sprPLAccount_Sheet1.Cells[118, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[118, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_acgr"].ToString()));
			sprPLAccount_Sheet1.Cells[119, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[119, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_Cash"].ToString()));
			sprPLAccount_Sheet1.Cells[120, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[120, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_othgr"].ToString()));
			// The loop never writes row 121, so this cell ends up holding the PL_44ADA_gr sum
			// alone.
			sprPLAccount_Sheet1.Cells[121, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[121, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA_gr"].ToString()));
			sprPLAccount_Sheet1.Cells[122, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[122, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_44ADA"].ToString()));
			// Rows 126 to 129 combine the loop's business figures with GrossReceiptsAcc,
			// GrossReceiptsOth, GrossProfit and GrossExpenses.
			sprPLAccount_Sheet1.Cells[126, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[126, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsAcc"].ToString()));
			sprPLAccount_Sheet1.Cells[127, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[127, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsOth"].ToString()));
			sprPLAccount_Sheet1.Cells[128, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[128, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossProfit"].ToString()));
			sprPLAccount_Sheet1.Cells[129, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[129, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossExpenses"].ToString()));
			// Rows 133 to 136 combine the loop's profession figures with the matching FinPLFirm
			// profession sums.
			sprPLAccount_Sheet1.Cells[133, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[133, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_profe_gr_ac"].ToString()));
			sprPLAccount_Sheet1.Cells[134, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[134, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossReceiptsProfession"].ToString()));
			sprPLAccount_Sheet1.Cells[135, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[135, row].Value) + Conversion.Val(dataTable.Rows[0]["GrossProfitProfession"].ToString()));
			sprPLAccount_Sheet1.Cells[136, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[136, row].Value) + Conversion.Val(dataTable.Rows[0]["ExpencesPYProfession"].ToString()));
			// The business loop writes none of rows 141 to 143, so these cells receive only the
			// PL_spe sums.
			sprPLAccount_Sheet1.Cells[141, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[141, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_gr"].ToString()));
			sprPLAccount_Sheet1.Cells[142, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[142, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_profit"].ToString()));
			sprPLAccount_Sheet1.Cells[143, row].Text = Conversions.ToString(Conversion.Val(sprPLAccount_Sheet1.Cells[143, row].Value) + Conversion.Val(dataTable.Rows[0]["PL_spe_exp"].ToString()));
			// The handlers are called directly, with null sender and arguments, only after every
			// cell and detail table has been filled, so they see the final values.
			sprManu_Ac_Ind_Change(null, null);
			sprTrading_Change(null, null);
			sprPLAccount_Change(null, null);
		}
	}
}
