/*
 * Loads financial-statement figures for one assessee and financial year into spreadsheet grids on
 * the form, and handles a few grid and picture events. Fill_IAS_BS is the main path. It clears the
 * amount columns, matches FinIASBS rows to balance-sheet rows by the description kept in each
 * row's Tag, and copies one FinIASPL record into fixed cells of the manufacturing, trading and
 * profit-and-loss sheets. It then copies extra bad-debt detail into dtPLIAS_OthBadD and rebuilds
 * ITR6IASDetail from FinAmountDetails. Every query is assembled in the shared TPITRMod1.strsql,
 * keyed by TPITRMod1.intAssesseeNo and TPITRMod1.strFY.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.Diagnostics;
using System.Linq;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;

namespace ElveTra;

public partial class frmITR6U_24 : Form
{
	/// <summary>
	/// When a shareholder combo closes on a choice whose text holds a hyphen, the text is split
	/// into a code in column 7 and a name in column 8 of the same row.
	/// </summary>
	private void sprShareHolder_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		// Text without a hyphen is left untouched, so text that is already split stays as it is.
		if (sprShareHolder_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
		{
			string expression = sprShareHolder_Sheet1.Cells[e.Row, 7].Text;
			// Example: "12 - Delhi" splits into "12 " and " Delhi", which are trimmed to "12" in
			// column 7 and "Delhi" in column 8. With "A-B-C", only "A" and "B" are kept and the
			// rest is dropped.
			sprShareHolder_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(expression, "-")[0]);
			sprShareHolder_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(expression, "-")[1]);
		}
	}

	/// <summary>
	/// Same split as the shareholder handler, applied to the ownership sheet's columns 7 and 8.
	/// </summary>
	private void sprOwnership_ComboCloseUp(object sender, EditorNotifyEventArgs e)
	{
		if (sprOwnership_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
		{
			string expression = sprOwnership_Sheet1.Cells[e.Row, 7].Text;
			sprOwnership_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(expression, "-")[0]);
			sprOwnership_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(expression, "-")[1]);
		}
	}

	/// <summary>
	/// Starts the executable in the application's startup folder. The argument string holds the
	/// financial year, the assessee number and the words "Fin D", all separated by spaces, so the
	/// called program receives four space-separated arguments.
	/// </summary>
	private void picFin_Click(object sender, EventArgs e)
	{
		Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo.ToString() + " Fin D");
	}

	/// <summary>
	/// The steps run in a fixed order: clear the amount cells, fill the balance-sheet amounts, fire
	/// the balance-sheet change handlers, fill the profit-and-loss sheets, fire their change
	/// handlers, and finally replace the detail rows in ITR6IASDetail.
	/// </summary>
	private void Fill_IAS_BS()
	{
		// Zeroes the amount column of every used row first, so a description with no matching
		// FinIASBS row shows 0 rather than a value left over from an earlier load. When the sheet
		// has no used rows, the bound is -1 and the loop does not run.
		int num = sprBSLiability_Sheet1.NonEmptyRowCount - 1;
		for (int i = 0; i <= num; i++)
		{
			sprBSLiability_Sheet1.Cells[i, 6].Value = 0;
		}
		int num2 = sprBSAsset_Sheet1.NonEmptyRowCount - 1;
		for (int j = 0; j <= num2; j++)
		{
			sprBSAsset_Sheet1.Cells[j, 6].Value = 0;
		}
		// Only the profit-and-loss sheet is zeroed here. The manufacturing and trading sheets are
		// not, so if FinIASPL returns no row they keep whatever they held before.
		int num3 = sprIndPL_Sheet1.NonEmptyRowCount - 1;
		for (int k = 0; k <= num3; k++)
		{
			sprIndPL_Sheet1.Cells[k, 5].Value = 0;
		}
		TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
		DataTable table = Connect.GetTable(TPITRMod1.strsql);
		int num4 = table.Rows.Count - 1;
		// Each FinIASBS row is checked against both the liability sheet and the asset sheet. The
		// sheets are searched independently, so one description can fill a row in each. If a later
		// table row repeats a description, its amount overwrites the earlier one.
		for (int l = 0; l <= num4; l++)
		{
			int num5 = sprBSLiability_Sheet1.NonEmptyRowCount - 1;
			for (int m = 0; m <= num5; m++)
			{
				// Matching uses the hidden Tag of column 5, not the visible text, and compares in
				// binary mode, so case matters. The table's Description is trimmed before the
				// comparison.
				if (Operators.ConditionalCompareObjectEqual(sprBSLiability_Sheet1.Cells[m, 5].Tag, table.Rows[l]["Description"].ToString().Trim(), TextCompare: false))
				{
					// A zero amount is written as an empty string instead of 0. Example: Val("0")
					// gives 0 and the cell becomes "", while Val("2500.75") gives 2500.75 and that
					// number is stored. Val reads only the leading numeric part, so "12abc"
					// becomes 12.
					sprBSLiability_Sheet1.Cells[m, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(table.Rows[l]["Amount"].ToString()) == 0.0, "", Conversion.Val(table.Rows[l]["Amount"].ToString())));
					// Only the first matching row on this sheet receives the amount.
					break;
				}
			}
			int num6 = sprBSAsset_Sheet1.NonEmptyRowCount - 1;
			for (int n = 0; n <= num6; n++)
			{
				if (Operators.ConditionalCompareObjectEqual(sprBSAsset_Sheet1.Cells[n, 5].Tag, table.Rows[l]["Description"].ToString().Trim(), TextCompare: false))
				{
					sprBSAsset_Sheet1.Cells[n, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(table.Rows[l]["Amount"].ToString()) == 0.0, "", Conversion.Val(table.Rows[l]["Amount"].ToString())));
					break;
				}
			}
		}
		// Both change handlers are called directly with null arguments, and only after both
		// balance-sheet columns are fully loaded, so they see the complete set of amounts.
		sprBSAsset_Change(null, null);
		sprBSLiability_Change(null, null);
		// Column 5 is the amount column for every FinIASPL value written below.
		short num7 = 5;
		TPITRMod1.strsql = "Select * from FinIASPL where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
		table = new DataTable();
		table = Connect.GetTable(TPITRMod1.strsql);
		// Only the first returned row is read; any further rows are ignored.
		if (table.Rows.Count > 0)
		{
			sprManu_Ac_Ind_Sheet1.Cells[1, num7].Value = table.Rows[0]["OpeningStock"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[2, num7].Text = table.Rows[0]["OpeningStockWorkInProgress"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[4, num7].Text = table.Rows[0]["manu_Purchase"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[5, num7].Text = table.Rows[0]["manu_DirectWages"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[7, num7].Text = table.Rows[0]["manu_Carriageinward"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[8, num7].Text = table.Rows[0]["manu_Power"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[9, num7].Text = table.Rows[0]["manu_OtherDirect"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[12, num7].Text = table.Rows[0]["manu_Indirectwages"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[13, num7].Text = table.Rows[0]["manu_FactoryRent"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[14, num7].Text = table.Rows[0]["manu_FactoryInsu"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[15, num7].Text = table.Rows[0]["manu_FactoryFuel"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[16, num7].Text = table.Rows[0]["manu_FactoryGen"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[17, num7].Text = table.Rows[0]["manu_Depreciation"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[21, num7].Text = table.Rows[0]["ClosingStock"].ToString();
			sprManu_Ac_Ind_Sheet1.Cells[22, num7].Text = table.Rows[0]["ClosingStockWorkInProgress"].ToString();
			spr_Trading_Ind_Sheet1.Cells[2, num7].Text = table.Rows[0]["GrossReceiptSales"].ToString();
			spr_Trading_Ind_Sheet1.Cells[3, num7].Text = table.Rows[0]["GrossReceiptService"].ToString();
			spr_Trading_Ind_Sheet1.Cells[4, num7].Text = table.Rows[0]["GrossReceiptRevenue"].ToString();
			// For certain fields, FillBSPLDetails is called only when the stored text is
			// non-empty. It receives a label, "FinPLCompany", the Tag of that row's description
			// cell and "IASPL". The column holding the Tag varies: column 3 here, column 2 or
			// column 1 in the later calls.
			if (Operators.CompareString(table.Rows[0]["GrossReceiptRevenue"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[4, 3].Tag), "IASPL");
			}
			spr_Trading_Ind_Sheet1.Cells[6, num7].Text = table.Rows[0]["GrossReceiptFinancial"].ToString();
			spr_Trading_Ind_Sheet1.Cells[8, num7].Text = table.Rows[0]["UnionExciseDuties"].ToString();
			spr_Trading_Ind_Sheet1.Cells[9, num7].Text = table.Rows[0]["ServiceTax"].ToString();
			spr_Trading_Ind_Sheet1.Cells[10, num7].Text = table.Rows[0]["VAT"].ToString();
			spr_Trading_Ind_Sheet1.Cells[11, num7].Text = table.Rows[0]["CGST"].ToString();
			spr_Trading_Ind_Sheet1.Cells[12, num7].Text = table.Rows[0]["SGST"].ToString();
			spr_Trading_Ind_Sheet1.Cells[13, num7].Text = table.Rows[0]["IGST"].ToString();
			spr_Trading_Ind_Sheet1.Cells[14, num7].Text = table.Rows[0]["UGST"].ToString();
			spr_Trading_Ind_Sheet1.Cells[15, num7].Text = table.Rows[0]["AnyOtherDuty"].ToString();
			spr_Trading_Ind_Sheet1.Cells[18, num7].Text = table.Rows[0]["ClosingStockFinishedGood"].ToString();
			spr_Trading_Ind_Sheet1.Cells[20, num7].Text = table.Rows[0]["OpeningStockFinishedGood"].ToString();
			spr_Trading_Ind_Sheet1.Cells[21, num7].Text = table.Rows[0]["Purchases"].ToString();
			spr_Trading_Ind_Sheet1.Cells[23, num7].Text = table.Rows[0]["tra_Carriageinward"].ToString();
			spr_Trading_Ind_Sheet1.Cells[24, num7].Text = table.Rows[0]["tra_power"].ToString();
			spr_Trading_Ind_Sheet1.Cells[25, num7].Text = table.Rows[0]["tra_otherExpe"].ToString();
			if (Operators.CompareString(table.Rows[0]["tra_otherExpe"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[25, 2].Tag), "IASPL");
			}
			spr_Trading_Ind_Sheet1.Cells[28, num7].Text = table.Rows[0]["CustomDuty"].ToString();
			spr_Trading_Ind_Sheet1.Cells[29, num7].Text = table.Rows[0]["CounterVailingDuty"].ToString();
			spr_Trading_Ind_Sheet1.Cells[30, num7].Text = table.Rows[0]["SpecialAdditionalDuty"].ToString();
			spr_Trading_Ind_Sheet1.Cells[31, num7].Text = table.Rows[0]["UnionExciseDutyOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[32, num7].Text = table.Rows[0]["ServiceTaxOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[33, num7].Text = table.Rows[0]["VATOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[34, num7].Text = table.Rows[0]["CGSTOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[35, num7].Text = table.Rows[0]["SGSTOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[36, num7].Text = table.Rows[0]["IGSTOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[37, num7].Text = table.Rows[0]["UGSTOnPurchase"].ToString();
			spr_Trading_Ind_Sheet1.Cells[38, num7].Text = table.Rows[0]["AnyOtherTaxPaid"].ToString();
			spr_Trading_Ind_Sheet1.Cells[42, num7].Text = table.Rows[0]["IntraDayTurnover"].ToString();
			spr_Trading_Ind_Sheet1.Cells[43, num7].Text = table.Rows[0]["IntraDayIncome"].ToString();
			sprIndPL_Sheet1.Cells[2, num7].Text = table.Rows[0]["Rent"].ToString();
			sprIndPL_Sheet1.Cells[3, num7].Text = table.Rows[0]["CommissionOthIncome"].ToString();
			sprIndPL_Sheet1.Cells[4, num7].Text = table.Rows[0]["Dividend"].ToString();
			sprIndPL_Sheet1.Cells[5, num7].Text = table.Rows[0]["Interest"].ToString();
			sprIndPL_Sheet1.Cells[6, num7].Text = table.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString();
			sprIndPL_Sheet1.Cells[7, num7].Text = table.Rows[0]["ProfitOnSaleOnInvest"].ToString();
			sprIndPL_Sheet1.Cells[8, num7].Text = table.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString();
			sprIndPL_Sheet1.Cells[9, num7].Text = table.Rows[0]["ProfitOnCurrencyFluctuation"].ToString();
			sprIndPL_Sheet1.Cells[10, num7].Text = table.Rows[0]["Inv_FMV"].ToString();
			sprIndPL_Sheet1.Cells[11, num7].Text = table.Rows[0]["AgricultureIncome"].ToString();
			sprIndPL_Sheet1.Cells[12, num7].Text = table.Rows[0]["AnyOtherIncome"].ToString();
			if (Operators.CompareString(table.Rows[0]["AnyOtherIncome"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Any other income-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[12, 2].Tag), "IASPL");
			}
			sprIndPL_Sheet1.Cells[15, num7].Text = table.Rows[0]["Freight"].ToString();
			sprIndPL_Sheet1.Cells[16, num7].Text = table.Rows[0]["Consumption"].ToString();
			sprIndPL_Sheet1.Cells[17, num7].Text = table.Rows[0]["PowerAndFuel"].ToString();
			sprIndPL_Sheet1.Cells[18, num7].Text = table.Rows[0]["Rents"].ToString();
			sprIndPL_Sheet1.Cells[19, num7].Text = table.Rows[0]["RepairsToBuilding"].ToString();
			sprIndPL_Sheet1.Cells[20, num7].Text = table.Rows[0]["RepairsToMachinery"].ToString();
			sprIndPL_Sheet1.Cells[22, num7].Text = table.Rows[0]["SalaryAndWages"].ToString();
			sprIndPL_Sheet1.Cells[23, num7].Text = table.Rows[0]["Bonus"].ToString();
			sprIndPL_Sheet1.Cells[24, num7].Text = table.Rows[0]["Reimbursement"].ToString();
			sprIndPL_Sheet1.Cells[25, num7].Text = table.Rows[0]["LeaveEncashment"].ToString();
			sprIndPL_Sheet1.Cells[26, num7].Text = table.Rows[0]["LeaveTravelBenefit"].ToString();
			sprIndPL_Sheet1.Cells[27, num7].Text = table.Rows[0]["ContributionToSuperAnnuation"].ToString();
			sprIndPL_Sheet1.Cells[28, num7].Text = table.Rows[0]["ContributionToRecgPF"].ToString();
			sprIndPL_Sheet1.Cells[29, num7].Text = table.Rows[0]["ContributionToGradutyFund"].ToString();
			sprIndPL_Sheet1.Cells[30, num7].Text = table.Rows[0]["ContributionToOtherFund"].ToString().ToString();
			sprIndPL_Sheet1.Cells[31, num7].Text = table.Rows[0]["AnyOtherBenefit"].ToString();
			sprIndPL_Sheet1.Cells[34, num7].Text = table.Rows[0]["FBTPaid"].ToString();
			sprIndPL_Sheet1.Cells[36, num7].Text = table.Rows[0]["MedicalInsurance"].ToString();
			sprIndPL_Sheet1.Cells[37, num7].Text = table.Rows[0]["LIP"].ToString();
			sprIndPL_Sheet1.Cells[38, num7].Text = table.Rows[0]["KeyMansInsurance"].ToString();
			sprIndPL_Sheet1.Cells[39, num7].Text = table.Rows[0]["OtherInsurance"].ToString();
			sprIndPL_Sheet1.Cells[41, num7].Text = table.Rows[0]["WorkExpences"].ToString();
			sprIndPL_Sheet1.Cells[42, num7].Text = table.Rows[0]["Entertainment"].ToString();
			sprIndPL_Sheet1.Cells[43, num7].Text = table.Rows[0]["Hospitality"].ToString();
			sprIndPL_Sheet1.Cells[44, num7].Text = table.Rows[0]["Conference"].ToString();
			sprIndPL_Sheet1.Cells[45, num7].Text = table.Rows[0]["SalesAndPromotion"].ToString();
			sprIndPL_Sheet1.Cells[46, num7].Text = table.Rows[0]["Advertisement"].ToString();
			sprIndPL_Sheet1.Cells[48, num7].Text = table.Rows[0]["Commission"].ToString();
			sprIndPL_Sheet1.Cells[49, num7].Text = table.Rows[0]["CommissionOthers"].ToString();
			sprIndPL_Sheet1.Cells[52, num7].Text = table.Rows[0]["RoyaltyNonResident"].ToString();
			sprIndPL_Sheet1.Cells[53, num7].Text = table.Rows[0]["RoyaltyOthers"].ToString();
			sprIndPL_Sheet1.Cells[56, num7].Text = table.Rows[0]["ProfessionalNonResident"].ToString();
			sprIndPL_Sheet1.Cells[57, num7].Text = table.Rows[0]["ProfessionalOthers"].ToString();
			sprIndPL_Sheet1.Cells[59, num7].Text = table.Rows[0]["HotelBoarding"].ToString();
			sprIndPL_Sheet1.Cells[60, num7].Text = table.Rows[0]["TravelingExpences"].ToString();
			sprIndPL_Sheet1.Cells[61, num7].Text = table.Rows[0]["TravelingExpencesInclude"].ToString();
			sprIndPL_Sheet1.Cells[62, num7].Text = table.Rows[0]["ConveyanceExpences"].ToString();
			sprIndPL_Sheet1.Cells[63, num7].Text = table.Rows[0]["TelephoneExpences"].ToString();
			sprIndPL_Sheet1.Cells[64, num7].Text = table.Rows[0]["GuestHouseExpences"].ToString();
			sprIndPL_Sheet1.Cells[65, num7].Text = table.Rows[0]["ClubExpences"].ToString();
			sprIndPL_Sheet1.Cells[66, num7].Text = table.Rows[0]["FestivalCelebrationExpences"].ToString();
			sprIndPL_Sheet1.Cells[67, num7].Text = table.Rows[0]["ScholarShip"].ToString();
			sprIndPL_Sheet1.Cells[68, num7].Text = table.Rows[0]["Gift"].ToString();
			sprIndPL_Sheet1.Cells[69, num7].Text = table.Rows[0]["Donation"].ToString();
			sprIndPL_Sheet1.Cells[71, num7].Text = table.Rows[0]["UnionExciseDutyTaxPaid"].ToString();
			sprIndPL_Sheet1.Cells[72, num7].Text = table.Rows[0]["ServiceTaxPaid"].ToString();
			sprIndPL_Sheet1.Cells[73, num7].Text = table.Rows[0]["VATPaid"].ToString();
			sprIndPL_Sheet1.Cells[74, num7].Text = table.Rows[0]["CessPaid"].ToString();
			sprIndPL_Sheet1.Cells[75, num7].Text = table.Rows[0]["CGSTPaid"].ToString();
			sprIndPL_Sheet1.Cells[76, num7].Text = table.Rows[0]["SGSTPaid"].ToString();
			sprIndPL_Sheet1.Cells[77, num7].Text = table.Rows[0]["IGSTPaid"].ToString();
			sprIndPL_Sheet1.Cells[78, num7].Text = table.Rows[0]["UGSTPaid"].ToString();
			sprIndPL_Sheet1.Cells[79, num7].Text = table.Rows[0]["AnyOtherRatePaid"].ToString();
			sprIndPL_Sheet1.Cells[81, num7].Text = table.Rows[0]["AuditFee"].ToString();
			sprIndPL_Sheet1.Cells[82, num7].Text = table.Rows[0]["OtherExpences"].ToString();
			// Unlike the calls above and below, this one takes the Tag from column 1 of row 82.
			if (Operators.CompareString(table.Rows[0]["OtherExpences"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[82, 1].Tag), "IASPL");
			}
			sprIndPL_Sheet1.Cells[83, num7].Text = table.Rows[0]["BadDebts"].ToString();
			if (Operators.CompareString(table.Rows[0]["BadDebts"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[83, 2].Tag), "IASPL");
			}
			sprIndPL_Sheet1.Cells[84, num7].Text = table.Rows[0]["BadDebtsMoreThanLakh"].ToString();
			// When this amount is present, the detail rows are read from IT_TablePrint instead of
			// going through FillBSPLDetails. The AY filter is compared against strFY.
			if (Operators.CompareString(table.Rows[0]["BadDebtsMoreThanLakh"].ToString(), "", TextCompare: false) != 0)
			{
				TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY + "' and ITRType='IASPL' and Description='IASPLBaddbts'";
				dt1 = new DataTable();
				dt1 = Connect.GetTable(TPITRMod1.strsql);
				// dt1 and intM are form fields, not locals, so their values persist after this
				// method returns.
				if (dt1.Rows.Count > 0)
				{
					intM = 0;
					while (intM <= dt1.Rows.Count - 1)
					{
						// dtPLIAS_OthBadD is not cleared here, so each call appends rows to what
						// it already holds. The rows use strAY for AY, not strFY.
						DataRow dataRow = dtPLIAS_OthBadD.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[84, 2].Tag);
                        // Columns are shifted when copied: source Col1 goes to Col1, Col3 through
                        // Col7 go to Col2 through Col6, Col9 and Col10 go to Col8 and Col9, and
                        // source Col2 goes to Col10.
                        dataRow["Col1"] = dt1.Rows[intM]["Col1"].ToString();
						dataRow["Col2"] = dt1.Rows[intM]["Col3"].ToString();
						dataRow["Col3"] = dt1.Rows[intM]["Col4"].ToString();
						dataRow["Col4"] = dt1.Rows[intM]["Col5"].ToString();
						dataRow["Col5"] = dt1.Rows[intM]["Col6"].ToString();
						dataRow["Col6"] = dt1.Rows[intM]["Col7"].ToString();
						// Only Col7 passes through TPITRMod1.EncodeState; every other column is
						// copied as its plain text.
						dataRow["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
						dataRow["Col8"] = dt1.Rows[intM]["Col9"].ToString();
						dataRow["Col9"] = dt1.Rows[intM]["Col10"].ToString();
						dataRow["Col10"] = dt1.Rows[intM]["Col2"].ToString();
						dataRow["ITRType"] = "ITR-6";
							dtPLIAS_OthBadD.Rows.Add(dataRow);
						// intM is stepped through an unchecked short conversion, so it counts 0,
						// 1, 2 and so on up to the last index, Rows.Count - 1.
						intM = (short)unchecked((uint)(intM + 1));
					}
				}
			}
			sprIndPL_Sheet1.Cells[85, num7].Text = table.Rows[0]["BadDebtsLessThanLakh"].ToString();
			sprIndPL_Sheet1.Cells[87, num7].Text = table.Rows[0]["ProvisionForBadDebts"].ToString();
			sprIndPL_Sheet1.Cells[88, num7].Text = table.Rows[0]["OtherProvision"].ToString();
			sprIndPL_Sheet1.Cells[91, num7].Text = table.Rows[0]["InterestAmount"].ToString();
			sprIndPL_Sheet1.Cells[92, num7].Text = table.Rows[0]["InterestOthers"].ToString();
			sprIndPL_Sheet1.Cells[94, num7].Text = table.Rows[0]["DepreciationAmount"].ToString();
			sprIndPL_Sheet1.Cells[95, num7].Text = table.Rows[0]["ProfitBeforeTax"].ToString();
			sprIndPL_Sheet1.Cells[96, num7].Text = table.Rows[0]["ProvisionForCurrentTax"].ToString();
			sprIndPL_Sheet1.Cells[97, num7].Text = table.Rows[0]["ProfitForDeferredTax"].ToString();
			sprIndPL_Sheet1.Cells[98, num7].Text = table.Rows[0]["ProfitAfterTax"].ToString();
			sprIndPL_Sheet1.Cells[99, num7].Text = table.Rows[0]["BalanceBFFromPreviousYear"].ToString();
			sprIndPL_Sheet1.Cells[102, num7].Text = table.Rows[0]["TransferToReserveSurplus"].ToString();
			sprIndPL_Sheet1.Cells[103, num7].Text = table.Rows[0]["Proposeddividend"].ToString();
			sprIndPL_Sheet1.Cells[104, num7].Text = table.Rows[0]["taxondividend"].ToString();
			sprIndPL_Sheet1.Cells[105, num7].Text = table.Rows[0]["taxondividendearlyyrs"].ToString();
			sprIndPL_Sheet1.Cells[106, num7].Text = table.Rows[0]["AnyOtherApp"].ToString();
			sprIndPL_Sheet1.Cells[110, num7].Text = table.Rows[0]["ComprehensiveSurplus"].ToString();
			sprIndPL_Sheet1.Cells[111, num7].Text = table.Rows[0]["ComprehensiveRemeasurement"].ToString();
			sprIndPL_Sheet1.Cells[112, num7].Text = table.Rows[0]["ComprehensiveEquity"].ToString();
			sprIndPL_Sheet1.Cells[113, num7].Text = table.Rows[0]["ComprehensiveFairValue"].ToString();
			sprIndPL_Sheet1.Cells[114, num7].Text = table.Rows[0]["ComprehensiveShare"].ToString();
			sprIndPL_Sheet1.Cells[115, num7].Text = table.Rows[0]["ComprehensiveOtherExpenses"].ToString();
			if (Operators.CompareString(table.Rows[0]["ComprehensiveOtherExpenses"].ToString(), "", TextCompare: false) != 0)
			{
				FillBSPLDetails("Other expensesNotclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[115, 2].Tag), "IASPL");
			}
			sprIndPL_Sheet1.Cells[116, num7].Text = table.Rows[0]["ComprehensiveIncomeTax"].ToString();
			sprIndPL_Sheet1.Cells[119, num7].Text = table.Rows[0]["ComprehensiveExchange"].ToString();
			sprIndPL_Sheet1.Cells[120, num7].Text = table.Rows[0]["ComprehensiveDebit"].ToString();
			sprIndPL_Sheet1.Cells[121, num7].Text = table.Rows[0]["ComprehensiveEffective"].ToString();
			sprIndPL_Sheet1.Cells[122, num7].Text = table.Rows[0]["ComprehensiveOCIShare"].ToString();
			sprIndPL_Sheet1.Cells[123, num7].Text = table.Rows[0]["ComprehensiveOtherExpenses2"].ToString();
			if (Operators.CompareString(table.Rows[0]["ComprehensiveOtherExpenses2"].ToString(), "", TextCompare: false) != 0)
			{
                FillBSPLDetails("Other expensesclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[123, 2].Tag), "IASPL");
			}
			sprIndPL_Sheet1.Cells[124, num7].Text = table.Rows[0]["ComprehensiveIncomeTax2"].ToString();
			sprIndPL_Sheet1.Cells[127, num7].Text = table.Rows[0]["GrossReceiptInterest"].ToString();
			sprIndPL_Sheet1.Cells[129, num7].Text = table.Rows[0]["RegularBookGrossReceipt"].ToString();
			sprIndPL_Sheet1.Cells[130, num7].Text = table.Rows[0]["GrossReceiptsAcc"].ToString();
			sprIndPL_Sheet1.Cells[131, num7].Text = table.Rows[0]["GrossReceiptsOth"].ToString();
			sprIndPL_Sheet1.Cells[132, num7].Text = table.Rows[0]["RegularBookGrossProfit"].ToString();
			sprIndPL_Sheet1.Cells[133, num7].Text = table.Rows[0]["RegularBookExpenses"].ToString();
			sprIndPL_Sheet1.Cells[134, num7].Text = table.Rows[0]["RegularBookNetProfit"].ToString();
			sprIndPL_Sheet1.Cells[137, num7].Text = table.Rows[0]["PL_profe_gr_ac"].ToString();
			sprIndPL_Sheet1.Cells[138, num7].Text = table.Rows[0]["GrossReceiptsProfession"].ToString();
			sprIndPL_Sheet1.Cells[139, num7].Text = table.Rows[0]["GrossProfitProfession"].ToString();
			sprIndPL_Sheet1.Cells[140, num7].Text = table.Rows[0]["ExpencesPYProfession"].ToString();
			sprIndPL_Sheet1.Cells[141, num7].Text = table.Rows[0]["NetProfitPYProfession"].ToString();
		}
		// These handlers run whether or not a FinIASPL row was found, so they also act on the
		// zeroed or previously held values.
		sprManu_Ac_Ind_Change(null, null);
		spr_Trading_Ind_Change(null, null);
		sprIndPL_Change(null, null);
		// The delete runs before the insert so that reloading the same assessee and year replaces
		// its detail rows instead of adding a second copy of them.
		TPITRMod1.strsql = "delete from ITR6IASDetail where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "'";
		Connect.RunSql(TPITRMod1.strsql);
		// Copies only FinAmountDetails rows whose AccountType is IASBS or IASPL. The column name
		// Discription is used in both tables.
		TPITRMod1.strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY + "' and AccountType in ('IASBS','IASPL')";
		Connect.RunSql(TPITRMod1.strsql);
	}
}
