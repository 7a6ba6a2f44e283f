/*
 * Handles events and data loading for a tax return form built from spreadsheet grids. Two combo
 * handlers split a chosen "code - text" entry in the shareholder and ownership grids into two
 * cells. A picture click starts an external financial program with the FY and assessee number.
 * Fill_IAS_BS clears the amount columns, then loads balance sheet amounts from FinIASBS by
 * matching each grid row's Tag to a stored Description, and profit and loss figures from FinIASPL
 * into fixed rows. It then reruns the grids' Change handlers and rebuilds ITR6IASDetail from
 * FinAmountDetails. The SQL text, assessee number and FY are shared through TPITRMod1, and dt1 and
 * intM are form fields reused here.
 */
using Interaction = Microsoft.VisualBasic.Interaction;
using System;
using System.ComponentModel;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using System.IO.Compression;
using FarPoint.Win.Spread;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_26 : System.Windows.Forms.Form
	{
		/// <summary>
		/// After a selection in the shareholder grid, a column 7 value holding a hyphen is split in
		/// two: the part before the first hyphen stays in column 7 and the next part goes to column
		/// 8. For example, "AB - Some name" gives "AB" and "Some name". For "A-B-C" the result is
		/// "A" and "B", so text after a second hyphen is dropped. A value without a hyphen is left
		/// as it is.
		/// </summary>
		private void sprShareHolder_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprShareHolder_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				// The full text is saved first because the next line overwrites column 7, and
				// column 8 must still be built from the original value.
				string text = sprShareHolder_Sheet1.Cells[e.Row, 7].Text;
				sprShareHolder_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprShareHolder_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Same split as the shareholder handler, applied to column 7 and column 8 of the ownership
		/// grid.
		/// </summary>
		private void sprOwnership_ComboCloseUp(object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprOwnership_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				string text = sprOwnership_Sheet1.Cells[e.Row, 7].Text;
				sprOwnership_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[0]);
				sprOwnership_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(text, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void picFin_Click(object sender, System.EventArgs e)
		{
			// The argument string is the FY, a space, the assessee number and the literal " Fin
			// D". Under normal Windows argument splitting the started program gets FY, assessee
			// number, "Fin" and "D" as separate arguments.
			Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY.ToString()+" "+ TPITRMod1.intAssesseeNo.ToString() + " Fin D");
		}
		/// <summary>
		/// Loads the stored financial statements for the current assessee and FY into the balance
		/// sheet, manufacturing, trading and P&amp;L grids. Balance sheet rows are found by Tag,
		/// and P&amp;L fields go to hard-coded row indices in column 5. Any moving or inserting of
		/// rows in the P&amp;L, trading or manufacturing grids must be matched here. The Tag of
		/// each balance sheet row in column 5 must equal the Description text saved in FinIASBS.
		/// </summary>
		private void Fill_IAS_BS()
		{
			System.Data.DataTable table;
			short num;
			// NonEmptyRowCount minus one is the last filled row. On an empty grid this gives -1,
			// so the loop does not run.
			int num2 = checked((int)sprBSLiability_Sheet1.NonEmptyRowCount - 1);
			for (int i = 0; i <= num2; i = checked(i + 1))
			{
				// Column 6 of each balance sheet row is reset to 0 first, so a row with no
				// matching stored Description does not keep an amount from an earlier load.
				sprBSLiability_Sheet1.Cells[i, 6].Value = 0;
			}
			int num3 = checked((int)sprBSAsset_Sheet1.NonEmptyRowCount - 1);
			for (int j = 0; j <= num3; j = checked(j + 1))
			{
				sprBSAsset_Sheet1.Cells[j, 6].Value = 0;
			}
			int num4 = checked((int)sprIndPL_Sheet1.NonEmptyRowCount - 1);
			for (int k = 0; k <= num4; k = checked(k + 1))
			{
				// Only the P&L grid's amount column is zeroed here. The manufacturing and trading
				// cells are overwritten field by field further down.
				sprIndPL_Sheet1.Cells[k, 5].Value = 0;
			}
			// Reads every stored balance sheet line for this assessee and FY. Both values are put
			// into the SQL as quoted text.
			TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and FY='" + Conversions.ToString(TPITRMod1.strFY)+ "'";
			table = Connect.GetTable(TPITRMod1.strsql);
			int num5 = checked(table.Rows.Count - 1);
			int num6;
			for (int l = 0; l <= num5; l = checked(l + 1))
			{
				// Each stored row is checked against the liability grid and then the asset grid.
				// The break stops at the first matching row in each grid, so a Description can set
				// at most one liability row and one asset row.
				num6 = checked(sprBSLiability_Sheet1.NonEmptyRowCount - 1);
				for (int m = 0; m <= num6; m = checked(m + 1))
				{
					// The last argument, false, selects a case-sensitive binary comparison. The
					// stored Description is trimmed, but the Tag is not, so a Tag with surrounding
					// spaces never matches.
					if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprBSLiability_Sheet1.Cells[m, 5].Tag), table.Rows[l]["Description"].ToString().Trim(), false))
					{
						// Conversion.Val reads the leading number of the stored text, so "1500.50"
						// becomes 1500.5. A zero result, or text with no leading number such as
						// "abc", puts an empty string in the cell instead of 0.
						sprBSLiability_Sheet1.Cells[m, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(table.Rows[l]["Amount"].ToString()) == 0.0, "", Conversion.Val(table.Rows[l]["Amount"].ToString())));
						break;
					}
				}
				int num7 = checked(sprBSAsset_Sheet1.NonEmptyRowCount - 1);
				for (int n = 0; n <= num7; n = checked(n + 1))
				{
					if (Operators.ConditionalCompareObjectEqual(RuntimeHelpers.GetObjectValue(sprBSAsset_Sheet1.Cells[n, 5].Tag), table.Rows[l]["Description"].ToString().Trim(), false))
					{
						sprBSAsset_Sheet1.Cells[n, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(table.Rows[l]["Amount"].ToString()) == 0.0, "", Conversion.Val(table.Rows[l]["Amount"].ToString())));
						break;
					}
				}
			}
			// The Change handlers are called directly with null sender and args so anything they
			// derive is refreshed from the values just loaded. Those handlers must therefore
			// accept null arguments.
			sprBSAsset_Change(null, null);
			sprBSLiability_Change(null, null);
			// Column 5 is the amount column in the manufacturing, trading and P&L grids filled
			// below.
			num = 5;
			TPITRMod1.strsql = "Select * from FinIASPL where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and FY='" + Conversions.ToString(TPITRMod1.strFY) + "'";
			table = new System.Data.DataTable();
			table = Connect.GetTable(TPITRMod1.strsql);
			// The condition means at least one row exists. Only the first row of FinIASPL is read,
			// and none of the cells below are written when no row is found.
			if (table.Rows.Count <= 0 != true)
			{
				// Each stored field goes to a fixed row. Row indices missing from the sequence,
				// such as 3, 6 and 10 to 11, are not written by this method.
				sprManu_Ac_Ind_Sheet1.Cells[1, num].Value = table.Rows[0]["OpeningStock"].ToString().ToString();
				sprManu_Ac_Ind_Sheet1.Cells[2, num].Text = table.Rows[0]["OpeningStockWorkInProgress"].ToString().ToString();
				sprManu_Ac_Ind_Sheet1.Cells[4, num].Text = table.Rows[0]["manu_Purchase"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[5, num].Text = table.Rows[0]["manu_DirectWages"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[7, num].Text = table.Rows[0]["manu_Carriageinward"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[8, num].Text = table.Rows[0]["manu_Power"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[9, num].Text = table.Rows[0]["manu_OtherDirect"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[12, num].Text = table.Rows[0]["manu_Indirectwages"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[13, num].Text = table.Rows[0]["manu_FactoryRent"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[14, num].Text = table.Rows[0]["manu_FactoryInsu"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[15, num].Text = table.Rows[0]["manu_FactoryFuel"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[16, num].Text = table.Rows[0]["manu_FactoryGen"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[17, num].Text = table.Rows[0]["manu_Depreciation"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[21, num].Text = table.Rows[0]["ClosingStock"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[22, num].Text = table.Rows[0]["ClosingStockWorkInProgress"].ToString();
				spr_Trading_Ind_Sheet1.Cells[2, num].Text = table.Rows[0]["GrossReceiptSales"].ToString();
				spr_Trading_Ind_Sheet1.Cells[3, num].Text = table.Rows[0]["GrossReceiptService"].ToString();
				spr_Trading_Ind_Sheet1.Cells[4, num].Text = table.Rows[0]["GrossReceiptRevenue"].ToString();
				// A non-empty revenue value also loads its breakdown through FillBSPLDetails. The
				// key is the Tag of column 3 on that row. The column holding the Tag differs from
				// line to line (1, 2 or 3), so keep each one as written.
				if (Operators.CompareString(table.Rows[0]["GrossReceiptRevenue"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[4, 3].Tag), "IASPL");
				}

				spr_Trading_Ind_Sheet1.Cells[6, num].Text = table.Rows[0]["GrossReceiptFinancial"].ToString();
				spr_Trading_Ind_Sheet1.Cells[8, num].Text = table.Rows[0]["UnionExciseDuties"].ToString();
				spr_Trading_Ind_Sheet1.Cells[9, num].Text = table.Rows[0]["ServiceTax"].ToString();
				spr_Trading_Ind_Sheet1.Cells[10, num].Text = table.Rows[0]["VAT"].ToString();
				spr_Trading_Ind_Sheet1.Cells[11, num].Text = table.Rows[0]["CGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[12, num].Text = table.Rows[0]["SGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[13, num].Text = table.Rows[0]["IGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[14, num].Text = table.Rows[0]["UGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[15, num].Text = table.Rows[0]["AnyOtherDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[18, num].Text = table.Rows[0]["ClosingStockFinishedGood"].ToString();
				spr_Trading_Ind_Sheet1.Cells[20, num].Text = table.Rows[0]["OpeningStockFinishedGood"].ToString();
				spr_Trading_Ind_Sheet1.Cells[21, num].Text = table.Rows[0]["Purchases"].ToString();
				spr_Trading_Ind_Sheet1.Cells[23, num].Text = table.Rows[0]["tra_Carriageinward"].ToString();
				spr_Trading_Ind_Sheet1.Cells[24, num].Text = table.Rows[0]["tra_power"].ToString();
				spr_Trading_Ind_Sheet1.Cells[25, num].Text = table.Rows[0]["tra_otherExpe"].ToString();
				// As with other revenue, a non-empty "other direct expenses" amount brings in its
				// detail, here keyed by the Tag in column 2 of trading row 25.
				if (Operators.CompareString(table.Rows[0]["tra_otherExpe"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[25, 2].Tag), "IASPL");
				}

				spr_Trading_Ind_Sheet1.Cells[28, num].Text = table.Rows[0]["CustomDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[29, num].Text = table.Rows[0]["CounterVailingDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[30, num].Text = table.Rows[0]["SpecialAdditionalDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[31, num].Text = table.Rows[0]["UnionExciseDutyOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[32, num].Text = table.Rows[0]["ServiceTaxOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[33, num].Text = table.Rows[0]["VATOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[34, num].Text = table.Rows[0]["CGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[35, num].Text = table.Rows[0]["SGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[36, num].Text = table.Rows[0]["IGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[37, num].Text = table.Rows[0]["UGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[38, num].Text = table.Rows[0]["AnyOtherTaxPaid"].ToString();
				spr_Trading_Ind_Sheet1.Cells[42, num].Text = table.Rows[0]["IntraDayTurnover"].ToString();
				spr_Trading_Ind_Sheet1.Cells[43, num].Text = table.Rows[0]["IntraDayIncome"].ToString();
				sprIndPL_Sheet1.Cells[2, num].Text = table.Rows[0]["Rent"].ToString();
				sprIndPL_Sheet1.Cells[3, num].Text = table.Rows[0]["CommissionOthIncome"].ToString();
				sprIndPL_Sheet1.Cells[4, num].Text = table.Rows[0]["Dividend"].ToString();
				sprIndPL_Sheet1.Cells[5, num].Text = table.Rows[0]["Interest"].ToString();
				sprIndPL_Sheet1.Cells[6, num].Text = table.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString();
				sprIndPL_Sheet1.Cells[7, num].Text = table.Rows[0]["ProfitOnSaleOnInvest"].ToString();
				sprIndPL_Sheet1.Cells[8, num].Text = table.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString();
				sprIndPL_Sheet1.Cells[9, num].Text = table.Rows[0]["ProfitOnCurrencyFluctuation"].ToString();
				sprIndPL_Sheet1.Cells[10, num].Text = table.Rows[0]["Inv_FMV"].ToString();
				sprIndPL_Sheet1.Cells[11, num].Text = table.Rows[0]["AgricultureIncome"].ToString();
				sprIndPL_Sheet1.Cells[12, num].Text = table.Rows[0]["AnyOtherIncome"].ToString();
				// A non-empty "any other income" value loads its detail rows, keyed by the Tag in
				// column 2 of P&L row 12.
				if (Operators.CompareString(table.Rows[0]["AnyOtherIncome"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Any other income-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[12, 2].Tag), "IASPL");
				}

				sprIndPL_Sheet1.Cells[15, num].Text = table.Rows[0]["Freight"].ToString();
				sprIndPL_Sheet1.Cells[16, num].Text = table.Rows[0]["Consumption"].ToString();
				sprIndPL_Sheet1.Cells[17, num].Text = table.Rows[0]["PowerAndFuel"].ToString();
				sprIndPL_Sheet1.Cells[18, num].Text = table.Rows[0]["Rents"].ToString();
				sprIndPL_Sheet1.Cells[19, num].Text = table.Rows[0]["RepairsToBuilding"].ToString();
				sprIndPL_Sheet1.Cells[20, num].Text = table.Rows[0]["RepairsToMachinery"].ToString();
				sprIndPL_Sheet1.Cells[22, num].Text = table.Rows[0]["SalaryAndWages"].ToString();
				sprIndPL_Sheet1.Cells[23, num].Text = table.Rows[0]["Bonus"].ToString();
				sprIndPL_Sheet1.Cells[24, num].Text = table.Rows[0]["Reimbursement"].ToString();
				sprIndPL_Sheet1.Cells[25, num].Text = table.Rows[0]["LeaveEncashment"].ToString();
				sprIndPL_Sheet1.Cells[26, num].Text = table.Rows[0]["LeaveTravelBenefit"].ToString();
				sprIndPL_Sheet1.Cells[27, num].Text = table.Rows[0]["ContributionToSuperAnnuation"].ToString();
				sprIndPL_Sheet1.Cells[28, num].Text = table.Rows[0]["ContributionToRecgPF"].ToString();
				sprIndPL_Sheet1.Cells[29, num].Text = table.Rows[0]["ContributionToGradutyFund"].ToString();
				sprIndPL_Sheet1.Cells[30, num].Text = table.Rows[0]["ContributionToOtherFund"].ToString().ToString();
				sprIndPL_Sheet1.Cells[31, num].Text = table.Rows[0]["AnyOtherBenefit"].ToString();
				sprIndPL_Sheet1.Cells[34, num].Text = table.Rows[0]["FBTPaid"].ToString();
				sprIndPL_Sheet1.Cells[36, num].Text = table.Rows[0]["MedicalInsurance"].ToString();
				sprIndPL_Sheet1.Cells[37, num].Text = table.Rows[0]["LIP"].ToString();
				sprIndPL_Sheet1.Cells[38, num].Text = table.Rows[0]["KeyMansInsurance"].ToString();
				sprIndPL_Sheet1.Cells[39, num].Text = table.Rows[0]["OtherInsurance"].ToString();
				sprIndPL_Sheet1.Cells[41, num].Text = table.Rows[0]["WorkExpences"].ToString();
				sprIndPL_Sheet1.Cells[42, num].Text = table.Rows[0]["Entertainment"].ToString();
				sprIndPL_Sheet1.Cells[43, num].Text = table.Rows[0]["Hospitality"].ToString();
				sprIndPL_Sheet1.Cells[44, num].Text = table.Rows[0]["Conference"].ToString();
				sprIndPL_Sheet1.Cells[45, num].Text = table.Rows[0]["SalesAndPromotion"].ToString();
                
				sprIndPL_Sheet1.Cells[46, num].Text = table.Rows[0]["Advertisement"].ToString();
				sprIndPL_Sheet1.Cells[48, num].Text = table.Rows[0]["Commission"].ToString();
				sprIndPL_Sheet1.Cells[49, num].Text = table.Rows[0]["CommissionOthers"].ToString();
				sprIndPL_Sheet1.Cells[52, num].Text = table.Rows[0]["RoyaltyNonResident"].ToString();
				sprIndPL_Sheet1.Cells[53, num].Text = table.Rows[0]["RoyaltyOthers"].ToString();
				sprIndPL_Sheet1.Cells[56, num].Text = table.Rows[0]["ProfessionalNonResident"].ToString();
				sprIndPL_Sheet1.Cells[57, num].Text = table.Rows[0]["ProfessionalOthers"].ToString();
				sprIndPL_Sheet1.Cells[59, num].Text = table.Rows[0]["HotelBoarding"].ToString();
				sprIndPL_Sheet1.Cells[60, num].Text = table.Rows[0]["TravelingExpences"].ToString();
				sprIndPL_Sheet1.Cells[61, num].Text = table.Rows[0]["TravelingExpencesInclude"].ToString();
				sprIndPL_Sheet1.Cells[62, num].Text = table.Rows[0]["ConveyanceExpences"].ToString();
				sprIndPL_Sheet1.Cells[63, num].Text = table.Rows[0]["TelephoneExpences"].ToString();
				sprIndPL_Sheet1.Cells[64, num].Text = table.Rows[0]["GuestHouseExpences"].ToString();
				sprIndPL_Sheet1.Cells[65, num].Text = table.Rows[0]["ClubExpences"].ToString();
				sprIndPL_Sheet1.Cells[66, num].Text = table.Rows[0]["FestivalCelebrationExpences"].ToString();
				sprIndPL_Sheet1.Cells[67, num].Text = table.Rows[0]["ScholarShip"].ToString();
				sprIndPL_Sheet1.Cells[68, num].Text = table.Rows[0]["Gift"].ToString();
				sprIndPL_Sheet1.Cells[69, num].Text = table.Rows[0]["Donation"].ToString();
				sprIndPL_Sheet1.Cells[71, num].Text = table.Rows[0]["UnionExciseDutyTaxPaid"].ToString();
				sprIndPL_Sheet1.Cells[72, num].Text = table.Rows[0]["ServiceTaxPaid"].ToString();
				sprIndPL_Sheet1.Cells[73, num].Text = table.Rows[0]["VATPaid"].ToString();
				sprIndPL_Sheet1.Cells[74, num].Text = table.Rows[0]["CessPaid"].ToString();
				sprIndPL_Sheet1.Cells[75, num].Text = table.Rows[0]["CGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[76, num].Text = table.Rows[0]["SGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[77, num].Text = table.Rows[0]["IGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[78, num].Text = table.Rows[0]["UGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[79, num].Text = table.Rows[0]["AnyOtherRatePaid"].ToString();
				sprIndPL_Sheet1.Cells[81, num].Text = table.Rows[0]["AuditFee"].ToString();
				sprIndPL_Sheet1.Cells[82, num].Text = table.Rows[0]["OtherExpences"].ToString();
				// This detail lookup uses the Tag from column 1 of row 82. The neighbouring lines
				// use column 2.
				if (Operators.CompareString(table.Rows[0]["OtherExpences"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[82, 1].Tag), "IASPL");
				}

				sprIndPL_Sheet1.Cells[83, num].Text = table.Rows[0]["BadDebts"].ToString();
				// Bad debts get their own breakdown through the same FillBSPLDetails call, keyed
				// by the Tag in column 2 of row 83.
				if (Operators.CompareString(table.Rows[0]["BadDebts"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[83, 2].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[84, num].Text = table.Rows[0]["BadDebtsMoreThanLakh"].ToString();
				// For this bad debts line, detail rows are not loaded through FillBSPLDetails.
				// They are read from IT_TablePrint rows saved with ITRType IASPL and Description
				// IASPLBaddbts, and copied into dtPLIAS_OthBadD.
				if (Operators.CompareString(table.Rows[0]["BadDebtsMoreThanLakh"].ToString(), "", false) != 0)
				{
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + Conversions.ToString(TPITRMod1.intAssesseeNo) + " and AY='" + TPITRMod1.strFY+ "' and ITRType='IASPL' and Description='IASPLBaddbts'";
					dt1 = new System.Data.DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0)
					{
						checked
						{
							// The checked block makes the cast to short throw OverflowException if
							// there are more than 32,768 rows. For example, 32,769 rows gives
							// 32,768, which is outside the short range.
							short num8 = (short)(dt1.Rows.Count - 1);
							// intM is a form field, not a local, so after this loop it holds the
							// row count and no longer its earlier value.
							for (intM = 0; intM <= num8; intM = (short)(intM + 1))
							{
								// New rows are added to whatever dtPLIAS_OthBadD already holds.
								// This method does not remove rows from it first.
								System.Data.DataRow dataRow = dtPLIAS_OthBadD.NewRow();
								dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
								dataRow["AY"] = TPITRMod1.strAY;
								// Every copied row gets its Description from the Tag of P&L row
								// 84, column 2, not from the source row.
								dataRow["Description"] = RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[84, 2].Tag);
								// Columns are shifted on copy: source Col1 stays Col1, source Col3
								// to Col10 become Col2 to Col9, and source Col2 moves to Col10.
								dataRow["Col1"] = dt1.Rows[intM]["Col1"].ToString();
								dataRow["Col2"] = dt1.Rows[intM]["Col3"].ToString();
								dataRow["Col3"] = dt1.Rows[intM]["Col4"].ToString();
								dataRow["Col4"] = dt1.Rows[intM]["Col5"].ToString();
								dataRow["Col5"] = dt1.Rows[intM]["Col6"].ToString();
								dataRow["Col6"] = dt1.Rows[intM]["Col7"].ToString();
								// Only the value going into Col7 (source Col8) is passed through
								// TPITRMod1.EncodeState. Every other column is copied as plain
								// text.
								dataRow["Col7"] = TPITRMod1.EncodeState(dt1.Rows[intM]["Col8"].ToString());
								dataRow["Col8"] = dt1.Rows[intM]["Col9"].ToString();
								dataRow["Col9"] = dt1.Rows[intM]["Col10"].ToString();
								dataRow["Col10"] = dt1.Rows[intM]["Col2"].ToString();
								// Copied rows are marked "ITR-6" even though the source rows were
								// selected with ITRType IASPL.
								dataRow["ITRType"] = "ITR-6";
								dtPLIAS_OthBadD.Rows.Add(dataRow);
							}
						}
					}
				}

				sprIndPL_Sheet1.Cells[85, num].Text = table.Rows[0]["BadDebtsLessThanLakh"].ToString();
				sprIndPL_Sheet1.Cells[87, num].Text = table.Rows[0]["ProvisionForBadDebts"].ToString();
				sprIndPL_Sheet1.Cells[88, num].Text = table.Rows[0]["OtherProvision"].ToString();
				sprIndPL_Sheet1.Cells[91, num].Text = table.Rows[0]["InterestAmount"].ToString();
				sprIndPL_Sheet1.Cells[92, num].Text = table.Rows[0]["InterestOthers"].ToString();
				sprIndPL_Sheet1.Cells[94, num].Text = table.Rows[0]["DepreciationAmount"].ToString();
				// The profit figures below are taken as stored, not worked out from the amounts
				// above. Any totals come only from the Change handlers called after this block.
				sprIndPL_Sheet1.Cells[95, num].Text = table.Rows[0]["ProfitBeforeTax"].ToString();
				sprIndPL_Sheet1.Cells[96, num].Text = table.Rows[0]["ProvisionForCurrentTax"].ToString();
				sprIndPL_Sheet1.Cells[97, num].Text = table.Rows[0]["ProfitForDeferredTax"].ToString();
				sprIndPL_Sheet1.Cells[98, num].Text = table.Rows[0]["ProfitAfterTax"].ToString();
				sprIndPL_Sheet1.Cells[99, num].Text = table.Rows[0]["BalanceBFFromPreviousYear"].ToString();
				sprIndPL_Sheet1.Cells[102, num].Text = table.Rows[0]["TransferToReserveSurplus"].ToString();
				sprIndPL_Sheet1.Cells[103, num].Text = table.Rows[0]["Proposeddividend"].ToString();
				sprIndPL_Sheet1.Cells[104, num].Text = table.Rows[0]["taxondividend"].ToString();
				sprIndPL_Sheet1.Cells[105, num].Text = table.Rows[0]["taxondividendearlyyrs"].ToString();
				sprIndPL_Sheet1.Cells[106, num].Text = table.Rows[0]["AnyOtherApp"].ToString();
				sprIndPL_Sheet1.Cells[110, num].Text = table.Rows[0]["ComprehensiveSurplus"].ToString();
				sprIndPL_Sheet1.Cells[111, num].Text = table.Rows[0]["ComprehensiveRemeasurement"].ToString();
				sprIndPL_Sheet1.Cells[112, num].Text = table.Rows[0]["ComprehensiveEquity"].ToString();
				sprIndPL_Sheet1.Cells[113, num].Text = table.Rows[0]["ComprehensiveFairValue"].ToString();
				sprIndPL_Sheet1.Cells[114, num].Text = table.Rows[0]["ComprehensiveShare"].ToString();
				sprIndPL_Sheet1.Cells[115, num].Text = table.Rows[0]["ComprehensiveOtherExpenses"].ToString();
				// A non-empty "other expenses" value in the not-reclassified comprehensive income
				// section loads its detail rows, keyed by the Tag in column 2 of row 115.
				if (Operators.CompareString(table.Rows[0]["ComprehensiveOtherExpenses"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Other expensesNotclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[115, 2].Tag), "IASPL");
				}

				sprIndPL_Sheet1.Cells[116, num].Text = table.Rows[0]["ComprehensiveIncomeTax"].ToString();
				sprIndPL_Sheet1.Cells[119, num].Text = table.Rows[0]["ComprehensiveExchange"].ToString();
				sprIndPL_Sheet1.Cells[120, num].Text = table.Rows[0]["ComprehensiveDebit"].ToString();
				sprIndPL_Sheet1.Cells[121, num].Text = table.Rows[0]["ComprehensiveEffective"].ToString();
				sprIndPL_Sheet1.Cells[122, num].Text = table.Rows[0]["ComprehensiveOCIShare"].ToString();
				sprIndPL_Sheet1.Cells[123, num].Text = table.Rows[0]["ComprehensiveOtherExpenses2"].ToString();
				// Same detail lookup for the reclassified "other expenses" line, keyed by the Tag
				// in column 2 of row 123.
				if (Operators.CompareString(table.Rows[0]["ComprehensiveOtherExpenses2"].ToString(), "", false) != 0)
				{
					FillBSPLDetails("Other expensesclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[123, 2].Tag), "IASPL");
				}

				sprIndPL_Sheet1.Cells[124, num].Text = table.Rows[0]["ComprehensiveIncomeTax2"].ToString();
				sprIndPL_Sheet1.Cells[127, num].Text = table.Rows[0]["GrossReceiptInterest"].ToString();
				sprIndPL_Sheet1.Cells[129, num].Text = table.Rows[0]["RegularBookGrossReceipt"].ToString();
				sprIndPL_Sheet1.Cells[130, num].Text = table.Rows[0]["GrossReceiptsAcc"].ToString();
				sprIndPL_Sheet1.Cells[131, num].Text = table.Rows[0]["GrossReceiptsOth"].ToString();
				sprIndPL_Sheet1.Cells[132, num].Text = table.Rows[0]["RegularBookGrossProfit"].ToString();
				sprIndPL_Sheet1.Cells[133, num].Text = table.Rows[0]["RegularBookExpenses"].ToString();
				sprIndPL_Sheet1.Cells[134, num].Text = table.Rows[0]["RegularBookNetProfit"].ToString();
				sprIndPL_Sheet1.Cells[137, num].Text = table.Rows[0]["PL_profe_gr_ac"].ToString();
				sprIndPL_Sheet1.Cells[138, num].Text = table.Rows[0]["GrossReceiptsProfession"].ToString();
				sprIndPL_Sheet1.Cells[139, num].Text = table.Rows[0]["GrossProfitProfession"].ToString();
				sprIndPL_Sheet1.Cells[140, num].Text = table.Rows[0]["ExpencesPYProfession"].ToString();
				sprIndPL_Sheet1.Cells[141, num].Text = table.Rows[0]["NetProfitPYProfession"].ToString();
			}

			// These handlers run even when no FinIASPL row was found. In that case they work from
			// the zeroed P&L column and whatever the trading and manufacturing cells already held.
			sprManu_Ac_Ind_Change(null, null);
			spr_Trading_Ind_Change(null, null);
			sprIndPL_Change(null, null);
			// The old ITR6IASDetail rows for this assessee and FY are deleted before the copy.
			// Reversing the two statements would delete the rows just inserted, and leaving out
			// the delete would duplicate the rows on every load.
			TPITRMod1.strsql = "delete from ITR6IASDetail where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and FY='" + TPITRMod1.strFY + "'";
			Connect.RunSql(TPITRMod1.strsql);
			// Only FinAmountDetails rows whose AccountType is IASBS or IASPL are copied. Column
			// names are matched by position in the two lists, including the field spelled
			// Discription.
			TPITRMod1.strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where AssesseeNo='" + Conversions.ToString(TPITRMod1.intAssesseeNo) + "' and FY='" + Conversions.ToString(TPITRMod1.strFY) + "' and AccountType in ('IASBS','IASPL')";
			Connect.RunSql(TPITRMod1.strsql);
		}
	}
}
