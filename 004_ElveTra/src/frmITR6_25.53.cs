/*
 * Loads and shows the Ind AS financial statements for the current assessee and financial year, and
 * handles two grid combo-box events and a launcher for an external financial program. Fill_IAS_BS
 * does the main work in a fixed order. It clears the amount columns, then places FinIASBS amounts
 * on the balance-sheet rows whose column-5 Tag matches, then copies the single FinIASPL row cell
 * by cell into the manufacturing, trading and P&L sheets. After each stage it runs the sheets'
 * Change handlers, and at the end it rebuilds ITR6IASDetail from FinAmountDetails. All queries go
 * through the shared TPITRMod1.strsql string and use TPITRMod1.intAssesseeNo and TPITRMod1.strFY,
 * so both must be set before any call.
 */
using System;
using System.Data;
using System.Diagnostics;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
	public partial class frmITR6_25 : System.Windows.Forms.Form
	{
		/// <summary>
		/// When the chosen combo text in column 7 contains a dash, it is split into a code and a
		/// description. For example, "12 - Anything" leaves "12" in column 7 and "Anything" in
		/// column 8. After the split, column 7 has no dash, so a later close-up on the same row
		/// leaves it alone.
		/// </summary>
		private void sprShareHolder_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprShareHolder_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				string x = sprShareHolder_Sheet1.Cells[e.Row, 7].Text;
				// Split with limit -1 returns every piece. Index 0 is the text before the first
				// dash and index 1 the text between the first and second dash, so "A-B-C" puts "A"
				// and "B" in the cells and does not keep "C". A leading dash, as in "-X", leaves
				// column 7 empty.
				sprShareHolder_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(x, "-", -1, CompareMethod.Binary)[0]);
				sprShareHolder_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(x, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		/// <summary>
		/// Does the same column-7 to column-8 split as the shareholder grid, but on the ownership
		/// sheet. The results for single-dash, multi-dash and leading-dash text are the same.
		/// </summary>
		private void sprOwnership_ComboCloseUp(System.Object sender, FarPoint.Win.Spread.EditorNotifyEventArgs e)
		{
			if (sprOwnership_Sheet1.Cells[e.Row, 7].Text.Contains("-"))
			{
				string x = sprOwnership_Sheet1.Cells[e.Row, 7].Text;
				sprOwnership_Sheet1.Cells[e.Row, 7].Text = Strings.Trim(Strings.Split(x, "-", -1, CompareMethod.Binary)[0]);
				sprOwnership_Sheet1.Cells[e.Row, 8].Text = Strings.Trim(Strings.Split(x, "-", -1, CompareMethod.Binary)[1]);
			}
		}

		private void picFin_Click(System.Object sender, System.EventArgs e)
		{
			// Starts the executable from the application's startup folder. The arguments are the
			// financial year, the assessee number and the literal "Fin D", joined by single spaces
			// into one argument string.
			Process.Start(Application.StartupPath + "\\Financial Desktop.exe", TPITRMod1.strFY + " " + TPITRMod1.intAssesseeNo + " Fin D");
		}

		/// <summary>
		/// Reads database tables and also writes to them. Existing grid values are overwritten, and
		/// ITR6IASDetail rows for this assessee and year are deleted and recreated on every call.
		/// </summary>
		private void Fill_IAS_BS()
		{
			DataTable dt;
			{
				var withBlock = sprBSLiability_Sheet1;
				// Only rows up to NonEmptyRowCount are reset. On an empty sheet the count is 0, so
				// loopTo is -1 and the loop body never runs.
				int loopTo = withBlock.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo; i++)
					withBlock.Cells[i, 6].Value = 0;
			}
			{
				var withBlock1 = sprBSAsset_Sheet1;
				int loopTo1 = withBlock1.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo1; i++)
					withBlock1.Cells[i, 6].Value = 0;
			}
			{
				// The P&L sheet's amounts live in column 5, the same column the FinIASPL values
				// are written to below. The balance-sheet sheets use column 6 instead.
				var withBlock2 = sprIndPL_Sheet1;
				int loopTo2 = withBlock2.NonEmptyRowCount - 1;
				for (int i = 0; i <= loopTo2; i++)
				{
					withBlock2.Cells[i, 5].Value = 0;
				}
			}

			// The financial year is escaped by doubling single quotes. The assessee number is
			// concatenated inside quotes as it is.
			TPITRMod1.strsql = "select * from FinIASBS where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
			dt = Connect.GetTable(TPITRMod1.strsql);
			var loopTo3 = dt.Rows.Count - 1;
			// Each FinIASBS record is checked against both the liability sheet and the asset
			// sheet. A description that matches on both sheets is therefore written to both.
			for (int i = 0; i <= loopTo3; i++)
			{
				{
					var withBlock3 = sprBSLiability_Sheet1;
					int loopTo4 = withBlock3.NonEmptyRowCount - 1;
					for (int j = 0; j <= loopTo4; j++)
					{
						// The Tag in column 5 is compared with the trimmed Description, using a
						// binary (case-sensitive) text compare because the third argument is
						// false. The break below stops at the first match, so a later row with the
						// same Tag is not filled.
						if (Operators.ConditionalCompareObjectEqual(withBlock3.Cells[j, 5].Tag, dt.Rows[i]["Description"].ToString().Trim(), false))
						{
							// Val reads the leading numeric part of the text. Zero or non-numeric
							// text gives an empty cell; otherwise the number is stored. For
							// example, "1500.50" gives 1500.5, and "abc" or "0" gives "".
							withBlock3.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dt.Rows[i]["Amount"].ToString()) == 0, "", Conversion.Val(dt.Rows[i]["Amount"].ToString())));
							break;
						}
					}
				}
				{
					var withBlock4 = sprBSAsset_Sheet1;
					int loopTo5 = withBlock4.NonEmptyRowCount - 1;
					for (int j = 0; j <= loopTo5; j++)
					{
						// The asset sheet is matched with the same Tag rule, and the first-match
						// break applies here as well.
						if (Operators.ConditionalCompareObjectEqual(withBlock4.Cells[j, 5].Tag, dt.Rows[i]["Description"].ToString().Trim(), false))
						{
							withBlock4.Cells[j, 6].Value = RuntimeHelpers.GetObjectValue(Interaction.IIf(Conversion.Val(dt.Rows[i]["Amount"].ToString()) == 0, "", Conversion.Val(dt.Rows[i]["Amount"].ToString())));
							break;
						}
					}
				}
			}


			// The Change handlers run only after every balance-sheet amount is placed, with null
			// sender and arguments. The handlers must therefore not read either argument.
			sprBSAsset_Change(null, null);
			sprBSLiability_Change(null, null);
			// Every FinIASPL field below goes into this column, on the manufacturing, trading and
			// P&L sheets alike.
			short column = 5;

			TPITRMod1.strsql = "Select * from FinIASPL where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "'";
			dt = new DataTable();
			// The DataTable created on the line above is replaced at once by the one GetTable
			// returns.
			dt = Connect.GetTable(TPITRMod1.strsql);
			// Only the first FinIASPL row is used. If none exists, the manufacturing and trading
			// sheets keep their earlier values, while the P&L column stays at the zeros set above.
			if (dt.Rows.Count > 0)
			{
				// ACCOUNTING AS PER INDIAN ACCOUNTING STANDARDS(IND AS)
				// For Manufacturing Section
				sprManu_Ac_Ind_Sheet1.Cells[1, column].Value = dt.Rows[0]["OpeningStock"].ToString();
				// Row indexes are fixed sheet positions. Rows not listed here, such as 3, 6 and 10
				// to 11, are not written by this method. A NULL database field arrives as an empty
				// string because DBNull.ToString() returns "".
				sprManu_Ac_Ind_Sheet1.Cells[2, column].Text = dt.Rows[0]["OpeningStockWorkInProgress"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[4, column].Text = dt.Rows[0]["manu_Purchase"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[5, column].Text = dt.Rows[0]["manu_DirectWages"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[7, column].Text = dt.Rows[0]["manu_Carriageinward"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[8, column].Text = dt.Rows[0]["manu_Power"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[9, column].Text = dt.Rows[0]["manu_OtherDirect"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[12, column].Text = dt.Rows[0]["manu_Indirectwages"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[13, column].Text = dt.Rows[0]["manu_FactoryRent"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[14, column].Text = dt.Rows[0]["manu_FactoryInsu"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[15, column].Text = dt.Rows[0]["manu_FactoryFuel"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[16, column].Text = dt.Rows[0]["manu_FactoryGen"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[17, column].Text = dt.Rows[0]["manu_Depreciation"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[21, column].Text = dt.Rows[0]["ClosingStock"].ToString();
				sprManu_Ac_Ind_Sheet1.Cells[22, column].Text = dt.Rows[0]["ClosingStockWorkInProgress"].ToString();

				// 'For Trading
				spr_Trading_Ind_Sheet1.Cells[2, column].Text = dt.Rows[0]["GrossReceiptSales"].ToString();
				spr_Trading_Ind_Sheet1.Cells[3, column].Text = dt.Rows[0]["GrossReceiptService"].ToString();
				spr_Trading_Ind_Sheet1.Cells[4, column].Text = dt.Rows[0]["GrossReceiptRevenue"].ToString();
				// A breakdown is loaded through FillBSPLDetails only when the field is non-empty.
				// The third argument is the Tag of the sheet cell named in each call, and each of
				// these calls names its own row and column.
				if (dt.Rows[0]["GrossReceiptRevenue"].ToString() != "")
				{
					FillBSPLDetails("Other operating revenues-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[4, 3].Tag), "IASPL");
				}
				spr_Trading_Ind_Sheet1.Cells[6, column].Text = dt.Rows[0]["GrossReceiptFinancial"].ToString();
				spr_Trading_Ind_Sheet1.Cells[8, column].Text = dt.Rows[0]["UnionExciseDuties"].ToString();
				spr_Trading_Ind_Sheet1.Cells[9, column].Text = dt.Rows[0]["ServiceTax"].ToString();
				spr_Trading_Ind_Sheet1.Cells[10, column].Text = dt.Rows[0]["VAT"].ToString();
				spr_Trading_Ind_Sheet1.Cells[11, column].Text = dt.Rows[0]["CGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[12, column].Text = dt.Rows[0]["SGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[13, column].Text = dt.Rows[0]["IGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[14, column].Text = dt.Rows[0]["UGST"].ToString();
				spr_Trading_Ind_Sheet1.Cells[15, column].Text = dt.Rows[0]["AnyOtherDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[18, column].Text = dt.Rows[0]["ClosingStockFinishedGood"].ToString();
				spr_Trading_Ind_Sheet1.Cells[20, column].Text = dt.Rows[0]["OpeningStockFinishedGood"].ToString();
				spr_Trading_Ind_Sheet1.Cells[21, column].Text = dt.Rows[0]["Purchases"].ToString();
				spr_Trading_Ind_Sheet1.Cells[23, column].Text = dt.Rows[0]["tra_Carriageinward"].ToString();
				spr_Trading_Ind_Sheet1.Cells[24, column].Text = dt.Rows[0]["tra_power"].ToString();
				spr_Trading_Ind_Sheet1.Cells[25, column].Text = dt.Rows[0]["tra_otherExpe"].ToString();

				// The breakdown of other direct expenses is fetched only when the field has text.
				// This call uses the Tag from column 2 of row 25.
				if (dt.Rows[0]["tra_otherExpe"].ToString() != "")
				{
					FillBSPLDetails("Other direct expenses-Trading", "FinPLCompany", Conversions.ToString(spr_Trading_Ind_Sheet1.Cells[25, 2].Tag), "IASPL");
				}
				spr_Trading_Ind_Sheet1.Cells[28, column].Text = dt.Rows[0]["CustomDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[29, column].Text = dt.Rows[0]["CounterVailingDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[30, column].Text = dt.Rows[0]["SpecialAdditionalDuty"].ToString();
				spr_Trading_Ind_Sheet1.Cells[31, column].Text = dt.Rows[0]["UnionExciseDutyOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[32, column].Text = dt.Rows[0]["ServiceTaxOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[33, column].Text = dt.Rows[0]["VATOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[34, column].Text = dt.Rows[0]["CGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[35, column].Text = dt.Rows[0]["SGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[36, column].Text = dt.Rows[0]["IGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[37, column].Text = dt.Rows[0]["UGSTOnPurchase"].ToString();
				spr_Trading_Ind_Sheet1.Cells[38, column].Text = dt.Rows[0]["AnyOtherTaxPaid"].ToString();
				spr_Trading_Ind_Sheet1.Cells[42, column].Text = dt.Rows[0]["IntraDayTurnover"].ToString();
				spr_Trading_Ind_Sheet1.Cells[43, column].Text = dt.Rows[0]["IntraDayIncome"].ToString();

				// 'For PL
				sprIndPL_Sheet1.Cells[2, column].Text = dt.Rows[0]["Rent"].ToString();
				sprIndPL_Sheet1.Cells[3, column].Text = dt.Rows[0]["CommissionOthIncome"].ToString();
				sprIndPL_Sheet1.Cells[4, column].Text = dt.Rows[0]["Dividend"].ToString();
				sprIndPL_Sheet1.Cells[5, column].Text = dt.Rows[0]["Interest"].ToString();
				sprIndPL_Sheet1.Cells[6, column].Text = dt.Rows[0]["ProfitOnSaleOfFixedAsset"].ToString();
				sprIndPL_Sheet1.Cells[7, column].Text = dt.Rows[0]["ProfitOnSaleOnInvest"].ToString();
				sprIndPL_Sheet1.Cells[8, column].Text = dt.Rows[0]["ProfitOnSaleOfOtherInvestment"].ToString();
				sprIndPL_Sheet1.Cells[9, column].Text = dt.Rows[0]["ProfitOnCurrencyFluctuation"].ToString();
				sprIndPL_Sheet1.Cells[10, column].Text = dt.Rows[0]["Inv_FMV"].ToString();
				sprIndPL_Sheet1.Cells[11, column].Text = dt.Rows[0]["AgricultureIncome"].ToString();
				sprIndPL_Sheet1.Cells[12, column].Text = dt.Rows[0]["AnyOtherIncome"].ToString();

				// This follows the same pattern as the trading breakdowns: an empty field skips
				// the FillBSPLDetails call, and this call reads the Tag from column 2 of row 12.
				if (dt.Rows[0]["AnyOtherIncome"].ToString() != "")
				{
					FillBSPLDetails("Any other income-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[12, 2].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[15, column].Text = dt.Rows[0]["Freight"].ToString();
				sprIndPL_Sheet1.Cells[16, column].Text = dt.Rows[0]["Consumption"].ToString();
				sprIndPL_Sheet1.Cells[17, column].Text = dt.Rows[0]["PowerAndFuel"].ToString();
				sprIndPL_Sheet1.Cells[18, column].Text = dt.Rows[0]["Rents"].ToString();
				sprIndPL_Sheet1.Cells[19, column].Text = dt.Rows[0]["RepairsToBuilding"].ToString();
				sprIndPL_Sheet1.Cells[20, column].Text = dt.Rows[0]["RepairsToMachinery"].ToString();
				sprIndPL_Sheet1.Cells[22, column].Text = dt.Rows[0]["SalaryAndWages"].ToString();
				sprIndPL_Sheet1.Cells[23, column].Text = dt.Rows[0]["Bonus"].ToString();
				sprIndPL_Sheet1.Cells[24, column].Text = dt.Rows[0]["Reimbursement"].ToString();
				sprIndPL_Sheet1.Cells[25, column].Text = dt.Rows[0]["LeaveEncashment"].ToString();
				sprIndPL_Sheet1.Cells[26, column].Text = dt.Rows[0]["LeaveTravelBenefit"].ToString();
				sprIndPL_Sheet1.Cells[27, column].Text = dt.Rows[0]["ContributionToSuperAnnuation"].ToString();
				sprIndPL_Sheet1.Cells[28, column].Text = dt.Rows[0]["ContributionToRecgPF"].ToString();
				sprIndPL_Sheet1.Cells[29, column].Text = dt.Rows[0]["ContributionToGradutyFund"].ToString();
				sprIndPL_Sheet1.Cells[30, column].Text = dt.Rows[0]["ContributionToOtherFund"].ToString();
				sprIndPL_Sheet1.Cells[31, column].Text = dt.Rows[0]["AnyOtherBenefit"].ToString();
				sprIndPL_Sheet1.Cells[34, column].Text = dt.Rows[0]["FBTPaid"].ToString();
				sprIndPL_Sheet1.Cells[36, column].Text = dt.Rows[0]["MedicalInsurance"].ToString();
				sprIndPL_Sheet1.Cells[37, column].Text = dt.Rows[0]["LIP"].ToString();
				sprIndPL_Sheet1.Cells[38, column].Text = dt.Rows[0]["KeyMansInsurance"].ToString();
				sprIndPL_Sheet1.Cells[39, column].Text = dt.Rows[0]["OtherInsurance"].ToString();
				sprIndPL_Sheet1.Cells[41, column].Text = dt.Rows[0]["WorkExpences"].ToString();
				sprIndPL_Sheet1.Cells[42, column].Text = dt.Rows[0]["Entertainment"].ToString();
				sprIndPL_Sheet1.Cells[43, column].Text = dt.Rows[0]["Hospitality"].ToString();
				sprIndPL_Sheet1.Cells[44, column].Text = dt.Rows[0]["Conference"].ToString();
				sprIndPL_Sheet1.Cells[45, column].Text = dt.Rows[0]["SalesAndPromotion"].ToString();
				sprIndPL_Sheet1.Cells[46, column].Text = dt.Rows[0]["Advertisement"].ToString();
				sprIndPL_Sheet1.Cells[48, column].Text = dt.Rows[0]["Commission"].ToString();
				sprIndPL_Sheet1.Cells[49, column].Text = dt.Rows[0]["CommissionOthers"].ToString();
				sprIndPL_Sheet1.Cells[52, column].Text = dt.Rows[0]["RoyaltyNonResident"].ToString();
				sprIndPL_Sheet1.Cells[53, column].Text = dt.Rows[0]["RoyaltyOthers"].ToString();
				sprIndPL_Sheet1.Cells[56, column].Text = dt.Rows[0]["ProfessionalNonResident"].ToString();
				sprIndPL_Sheet1.Cells[57, column].Text = dt.Rows[0]["ProfessionalOthers"].ToString();
				sprIndPL_Sheet1.Cells[59, column].Text = dt.Rows[0]["HotelBoarding"].ToString();
				sprIndPL_Sheet1.Cells[60, column].Text = dt.Rows[0]["TravelingExpences"].ToString();
				sprIndPL_Sheet1.Cells[61, column].Text = dt.Rows[0]["TravelingExpencesInclude"].ToString();
				sprIndPL_Sheet1.Cells[62, column].Text = dt.Rows[0]["ConveyanceExpences"].ToString();
				sprIndPL_Sheet1.Cells[63, column].Text = dt.Rows[0]["TelephoneExpences"].ToString();
				sprIndPL_Sheet1.Cells[64, column].Text = dt.Rows[0]["GuestHouseExpences"].ToString();
				sprIndPL_Sheet1.Cells[65, column].Text = dt.Rows[0]["ClubExpences"].ToString();
				sprIndPL_Sheet1.Cells[66, column].Text = dt.Rows[0]["FestivalCelebrationExpences"].ToString();
				sprIndPL_Sheet1.Cells[67, column].Text = dt.Rows[0]["ScholarShip"].ToString();
				sprIndPL_Sheet1.Cells[68, column].Text = dt.Rows[0]["Gift"].ToString();
				sprIndPL_Sheet1.Cells[69, column].Text = dt.Rows[0]["Donation"].ToString();
				sprIndPL_Sheet1.Cells[71, column].Text = dt.Rows[0]["UnionExciseDutyTaxPaid"].ToString();
				sprIndPL_Sheet1.Cells[72, column].Text = dt.Rows[0]["ServiceTaxPaid"].ToString();
				sprIndPL_Sheet1.Cells[73, column].Text = dt.Rows[0]["VATPaid"].ToString();
				sprIndPL_Sheet1.Cells[74, column].Text = dt.Rows[0]["CessPaid"].ToString();
				sprIndPL_Sheet1.Cells[75, column].Text = dt.Rows[0]["CGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[76, column].Text = dt.Rows[0]["SGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[77, column].Text = dt.Rows[0]["IGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[78, column].Text = dt.Rows[0]["UGSTPaid"].ToString();
				sprIndPL_Sheet1.Cells[79, column].Text = dt.Rows[0]["AnyOtherRatePaid"].ToString();
				sprIndPL_Sheet1.Cells[81, column].Text = dt.Rows[0]["AuditFee"].ToString();
				sprIndPL_Sheet1.Cells[82, column].Text = dt.Rows[0]["OtherExpences"].ToString();
				// This breakdown call reads its Tag from column 1 of row 82. Most of the other
				// calls in this method use column 2.
				if (dt.Rows[0]["OtherExpences"].ToString() != "")
				{
					FillBSPLDetails("Other Expences-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[82, 1].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[83, column].Text = dt.Rows[0]["BadDebts"].ToString();
				if (dt.Rows[0]["BadDebts"].ToString() != "")
				{
					FillBSPLDetails("Bad debts-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[83, 2].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[84, column].Text = dt.Rows[0]["BadDebtsMoreThanLakh"].ToString();
				// Detail rows are read only when the field has text. They come from IT_TablePrint
				// by assessee, year and the fixed ITRType and Description values.
				if (dt.Rows[0]["BadDebtsMoreThanLakh"].ToString() != "")
				{
					// The AY column is compared with strFY here, while the rows built below store
					// strAY in their AY field. The assessee number is not quoted in this query.
					TPITRMod1.strsql = "Select * from IT_TablePrint where AssesseeNo=" + TPITRMod1.intAssesseeNo + " and AY='" + TPITRMod1.strFY.Replace("'", "''") + "' and ITRType='IASPL' and Description='IASPLBaddbts'";
					dt1 = new DataTable();
					dt1 = Connect.GetTable(TPITRMod1.strsql);
					if (dt1.Rows.Count > 0)
					{
						// The counter intM and the table dt1 are form-level fields rather than
						// locals, so their values are still there after the method returns.
						for (intM = 0; intM <= (short)(dt1.Rows.Count - 1); intM++)
						{
							// Source columns shift by one: target Col2 to Col9 take source Col3 to
							// Col10, Col10 takes source Col2, and Col1 maps straight across. For
							// example, source Col8 ends up in target Col7 after passing through
							// EncodeState.
							var dr = dtPLIAS_OthBadD.NewRow();
							dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
							dr["AY"] = TPITRMod1.strAY;
							// The Description stored for each detail row comes from the Tag of
							// column 2 of row 84, not from the IT_TablePrint row.
							dr["Description"] = RuntimeHelpers.GetObjectValue(sprIndPL_Sheet1.Cells[84, 2].Tag);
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
							// Each new row is labelled "ITR-6", even though the query read rows of
							// type 'IASPL'. Rows are appended to dtPLIAS_OthBadD, and this method
							// never clears the table first.
							dr["ITRType"] = "ITR-6";
							dtPLIAS_OthBadD.Rows.Add(dr);
						}
					}
				}
				sprIndPL_Sheet1.Cells[85, column].Text = dt.Rows[0]["BadDebtsLessThanLakh"].ToString();
				sprIndPL_Sheet1.Cells[87, column].Text = dt.Rows[0]["ProvisionForBadDebts"].ToString();
				sprIndPL_Sheet1.Cells[88, column].Text = dt.Rows[0]["OtherProvision"].ToString();
				sprIndPL_Sheet1.Cells[91, column].Text = dt.Rows[0]["InterestAmount"].ToString();
				sprIndPL_Sheet1.Cells[92, column].Text = dt.Rows[0]["InterestOthers"].ToString();
				sprIndPL_Sheet1.Cells[94, column].Text = dt.Rows[0]["DepreciationAmount"].ToString();
				// Rows 95 to 99 hold the profit and tax figures. Row 100 onward is not written
				// until the appropriation block starting at 102.
				sprIndPL_Sheet1.Cells[95, column].Text = dt.Rows[0]["ProfitBeforeTax"].ToString();
				sprIndPL_Sheet1.Cells[96, column].Text = dt.Rows[0]["ProvisionForCurrentTax"].ToString();
				sprIndPL_Sheet1.Cells[97, column].Text = dt.Rows[0]["ProfitForDeferredTax"].ToString();
				sprIndPL_Sheet1.Cells[98, column].Text = dt.Rows[0]["ProfitAfterTax"].ToString();
				sprIndPL_Sheet1.Cells[99, column].Text = dt.Rows[0]["BalanceBFFromPreviousYear"].ToString();

				sprIndPL_Sheet1.Cells[102, column].Text = dt.Rows[0]["TransferToReserveSurplus"].ToString();
				sprIndPL_Sheet1.Cells[103, column].Text = dt.Rows[0]["Proposeddividend"].ToString();
				sprIndPL_Sheet1.Cells[104, column].Text = dt.Rows[0]["taxondividend"].ToString();
				sprIndPL_Sheet1.Cells[105, column].Text = dt.Rows[0]["taxondividendearlyyrs"].ToString();
				sprIndPL_Sheet1.Cells[106, column].Text = dt.Rows[0]["AnyOtherApp"].ToString();

				// Rows 110 to 124 hold the other comprehensive income items. Each of the two
				// "other expenses" fields can trigger its own breakdown load.
				sprIndPL_Sheet1.Cells[110, column].Text = dt.Rows[0]["ComprehensiveSurplus"].ToString();
				sprIndPL_Sheet1.Cells[111, column].Text = dt.Rows[0]["ComprehensiveRemeasurement"].ToString();
				sprIndPL_Sheet1.Cells[112, column].Text = dt.Rows[0]["ComprehensiveEquity"].ToString();
				sprIndPL_Sheet1.Cells[113, column].Text = dt.Rows[0]["ComprehensiveFairValue"].ToString();
				sprIndPL_Sheet1.Cells[114, column].Text = dt.Rows[0]["ComprehensiveShare"].ToString();
				sprIndPL_Sheet1.Cells[115, column].Text = dt.Rows[0]["ComprehensiveOtherExpenses"].ToString();
				// This is the breakdown for the first other-expenses field. Its Tag comes from
				// column 2 of row 115.
				if (dt.Rows[0]["ComprehensiveOtherExpenses"].ToString() != "")
				{
					FillBSPLDetails("Other expensesNotclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[115, 2].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[116, column].Text = dt.Rows[0]["ComprehensiveIncomeTax"].ToString();
				sprIndPL_Sheet1.Cells[119, column].Text = dt.Rows[0]["ComprehensiveExchange"].ToString();
				sprIndPL_Sheet1.Cells[120, column].Text = dt.Rows[0]["ComprehensiveDebit"].ToString();
				sprIndPL_Sheet1.Cells[121, column].Text = dt.Rows[0]["ComprehensiveEffective"].ToString();
				sprIndPL_Sheet1.Cells[122, column].Text = dt.Rows[0]["ComprehensiveOCIShare"].ToString();
				sprIndPL_Sheet1.Cells[123, column].Text = dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString();
				// This is the breakdown for the second other-expenses field, with the Tag from
				// column 2 of row 123. Its label differs from the one above only in the letters
				// before "-PL Account".
				if (dt.Rows[0]["ComprehensiveOtherExpenses2"].ToString() != "")
				{
					FillBSPLDetails("Other expensesclfy-PL Account", "FinPLCompany", Conversions.ToString(sprIndPL_Sheet1.Cells[123, 2].Tag), "IASPL");
				}
				sprIndPL_Sheet1.Cells[124, column].Text = dt.Rows[0]["ComprehensiveIncomeTax2"].ToString();

				// 'For Commission Agencies and Broker Firms
				sprIndPL_Sheet1.Cells[127, column].Text = dt.Rows[0]["GrossReceiptInterest"].ToString();
				sprIndPL_Sheet1.Cells[129, column].Text = dt.Rows[0]["RegularBookGrossReceipt"].ToString();
				sprIndPL_Sheet1.Cells[130, column].Text = dt.Rows[0]["GrossReceiptsAcc"].ToString();
				sprIndPL_Sheet1.Cells[131, column].Text = dt.Rows[0]["GrossReceiptsOth"].ToString();
				sprIndPL_Sheet1.Cells[132, column].Text = dt.Rows[0]["RegularBookGrossProfit"].ToString();
				sprIndPL_Sheet1.Cells[133, column].Text = dt.Rows[0]["RegularBookExpenses"].ToString();
				sprIndPL_Sheet1.Cells[134, column].Text = dt.Rows[0]["RegularBookNetProfit"].ToString();

				// 'for profession
				sprIndPL_Sheet1.Cells[137, column].Text = dt.Rows[0]["PL_profe_gr_ac"].ToString();
				sprIndPL_Sheet1.Cells[138, column].Text = dt.Rows[0]["GrossReceiptsProfession"].ToString();
				sprIndPL_Sheet1.Cells[139, column].Text = dt.Rows[0]["GrossProfitProfession"].ToString();
				sprIndPL_Sheet1.Cells[140, column].Text = dt.Rows[0]["ExpencesPYProfession"].ToString();
				sprIndPL_Sheet1.Cells[141, column].Text = dt.Rows[0]["NetProfitPYProfession"].ToString();
			}

			// 'End of If
			sprManu_Ac_Ind_Change(null, null);
			// These handlers run even when no FinIASPL row was found, so they work on whatever
			// values the sheets already hold.
			spr_Trading_Ind_Change(null, null);
			sprIndPL_Change(null, null);
			// The delete comes first so that running the method again does not leave duplicate
			// ITR6IASDetail rows for this assessee and year.
			TPITRMod1.strsql = "delete from ITR6IASDetail where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY.Replace("'", "''") + "'";

			Connect.RunSql(TPITRMod1.strsql);
			// Only FinAmountDetails rows with AccountType IASBS or IASPL are copied. The column
			// lists must stay in the same order on both sides of the insert-select.
			TPITRMod1.strsql = "insert into  ITR6IASDetail (AssesseeNo,FY,Header,AccountType,Discription,Amount) select AssesseeNo,FY,Header,AccountType,Discription,Amount  from FinAmountDetails where AssesseeNo='" + TPITRMod1.intAssesseeNo + "' and FY='" + TPITRMod1.strFY.ToString().Replace("'", "''") + "' and AccountType in ('IASBS','IASPL')";
			Connect.RunSql(TPITRMod1.strsql);
		}
	}
}
