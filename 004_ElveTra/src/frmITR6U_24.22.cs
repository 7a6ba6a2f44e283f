/*
 * Copies the Ind AS balance sheet section of a parsed ITR-6 JSON object into three spreadsheet
 * grids on the form: liability and equity figures, asset figures, and a shared grid of itemised
 * "other" lines. Scalar amounts go into column 6 of fixed rows on the two balance sheet grids.
 * Each optional detail list is appended to the shared grid, one row per item, after the rows
 * already in use. Every such row carries the Tag of the summary row it belongs to. After all cells
 * are filled, the asset and liability change handlers are called directly, so they run only once
 * the full data set is in place.
 */
using System.Windows.Forms;
using System.Data.SqlClient;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.LoansIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.CashEquivalentsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.CurrentAssetsIAS.FinancialAssetsIAS.OtherCurrentAssetsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.InvestmentsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.OtherNonCurrentAssetsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.EquityIAS.OtherEquityReservIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.FinancialLiabBorrowingsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OthFinancialLiabilitiesIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.OtherCuurLiabilitiesIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.CurrentLiabilitiesIAS.ProvosionsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.ProvisionsIAS;
using static BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.EquityAndLiablitiesIAS.LiabilitiesIAS.NonCurrLiabilitiesIAS.OtherNonCurLiabilitesIAS;
namespace ElveTra
{
	public partial class frmITR6U_24 : Form
	{
		/// <summary>
		/// Fills sprBSLiability_Sheet1, sprBSAsset_Sheet1 and sprIASDetails_Sheet1 from
		/// ITR6.PARTA_BSIndAS. The object is only read here and the reference is never reassigned.
		/// Only the "other" detail lists are null-checked. Every intermediate section (Equity,
		/// Liabilities, NonCurrLiabilities, Assets, CurrentAssets, FinancialAssets and so on) is
		/// dereferenced directly. If any of them is null, a NullReferenceException stops the import
		/// part-way, and the cells written before that point stay filled.
		/// </summary>
		private void ImportPARTA_IndBS(ref ITR6JSon ITR6)
		{
			// Column 6 is the value column on both balance sheet grids. Column 5 of the same rows
			// is read only for its Tag, which links each detail row back to its summary row.
			int valueColumn = 6;
			// Detail rows are appended starting after the grid's non-empty rows, so rows already
			// there are kept rather than overwritten. This holds only if those non-empty rows sit
			// together at the top. For example, with 4 filled rows the first imported item lands
			// in row 4. The same counter is shared and advanced by every detail loop below, so all
			// lists end up stacked one after another in this single grid.
			int detailRow = sprIASDetails_Sheet1.NonEmptyRowCount;
			// Conversion.Val parses the leading numeric part of the value's text and returns a
			// Double. For example, "1250.75" becomes 1250.75. Parsing stops at the first character
			// that cannot be part of a number, so the cell always receives a number rather than
			// the raw string.
			sprBSLiability_Sheet1.Cells[2, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.Authorised);
			sprBSLiability_Sheet1.Cells[3, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.IssuedSubsPaidUp);
			sprBSLiability_Sheet1.Cells[4, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.SubscribedNotFullyPaid);
			sprBSLiability_Sheet1.Cells[5, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.EquityShareCapital.TotShareCapital);
			// Rows 6 and 7 are skipped here. The gaps in the row numbers throughout this method
			// match heading rows on the grid that hold no imported value.
			sprBSLiability_Sheet1.Cells[8, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.CapRedempResr);
			sprBSLiability_Sheet1.Cells[9, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.DebunRedResr);
			sprBSLiability_Sheet1.Cells[10, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.ShareOptOSAmount);
			// Integer arithmetic inside this block is overflow-checked. An overflow in detailRow++
			// or RowCount++ would throw OverflowException instead of wrapping to a negative index.
			checked
			{
				// The other-reserves list is optional in the JSON. When it is absent, no detail
				// rows are added, but the OthersTotal and TotalOtherResrv rows below are still
				// written from the JSON.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls))
				{
					// Walks the list with its struct enumerator. Items are written in list order,
					// so the detail grid keeps the order of the JSON.
					List<OtherResrvDtlsJson>.Enumerator otherReserves = ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OtherResrvDtls.GetEnumerator();
					while (otherReserves.MoveNext())
					{
						OtherResrvDtlsJson otherReserve = otherReserves.Current;
						// Grows the grid by one row whenever the next write would land on or past
						// its last row. This always leaves one empty row after the written data.
						// For example, with RowCount 10 and detailRow 9, the test 9 >= 9 is true,
						// so RowCount becomes 10 + 1 = 11. Row 9 is then written and row 10 stays
						// blank. The same check is repeated in every detail loop below.
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						// Column 0 holds the item description exactly as given; a null description
						// is passed straight to the cell's Text.
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherReserve.OthersDesc;
						// Column 1 holds the amount as text. A null amount is written as 0 rather
						// than left blank. Any other value goes through Conversion.Val first, so
						// text such as "500" is stored as the number 500 converted back to a
						// string.
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)otherReserve.OthersAmount)) ? Conversion.Val((object)otherReserve.OthersAmount) : 0.0);
						// Column 2 records which summary row the item belongs to, taken from the
						// Tag of column 5 on that row (row 11 here, the "others" reserves row).
						// Any code that regroups detail rows by their summary line depends on this
						// Tag, so the two must stay in step.
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[11, 5].Tag);
						// Column 3 is the fixed marker "IASBS". It is written on every detail row
						// added by this method, and sets these rows apart from other rows in the
						// same grid.
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						// Advancing after each item keeps every list's rows contiguous. The next
						// list then starts right after the last item written here.
						detailRow++;
					}
				}
				// The "others" total is taken from the JSON's own OthersTotal field, not summed
				// from the detail rows just written. If the two disagree, the grid shows the JSON
				// figure.
				sprBSLiability_Sheet1.Cells[11, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.OthersTotal);
				sprBSLiability_Sheet1.Cells[12, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalOtherResrv);
				sprBSLiability_Sheet1.Cells[13, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.RetainedEarngs);
				sprBSLiability_Sheet1.Cells[14, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotResrNRetEar);
				sprBSLiability_Sheet1.Cells[15, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Equity.OtherEquityReserv.TotalEquity);
				// Non-current financial liabilities start at row 21. Bonds and debentures are
				// split into foreign currency and rupee amounts, followed by their total.
				sprBSLiability_Sheet1.Cells[21, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.ForeignCurrency);
				sprBSLiability_Sheet1.Cells[22, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Rupee);
				sprBSLiability_Sheet1.Cells[23, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.BondsDebentures.Total);
				sprBSLiability_Sheet1.Cells[25, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.ForeignCurrency);
				sprBSLiability_Sheet1.Cells[27, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromBanks);
				sprBSLiability_Sheet1.Cells[28, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.FromOthers);
				sprBSLiability_Sheet1.Cells[29, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.RupeeLoans.Total);
				sprBSLiability_Sheet1.Cells[30, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TermLoans.TotalTermLoans);
				sprBSLiability_Sheet1.Cells[31, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.DeferredPymtLiabilities);
				sprBSLiability_Sheet1.Cells[32, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.Deposits);
				sprBSLiability_Sheet1.Cells[33, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
				sprBSLiability_Sheet1.Cells[34, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LoansReltdParties);
				sprBSLiability_Sheet1.Cells[35, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.LiabilityComp);
				sprBSLiability_Sheet1.Cells[36, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherLoans);
				sprBSLiability_Sheet1.Cells[37, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TotalLTBorrowings);
				sprBSLiability_Sheet1.Cells[38, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.TradePayables);
				sprBSLiability_Sheet1.Cells[39, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.FinancialLiabilities.OtherFinancialLiab);
				sprBSLiability_Sheet1.Cells[41, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.ProvEmpBenefits);
				// Non-current "other provisions" go to the shared detail grid in the same way as
				// other reserves, but are tagged with row 42's Tag.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions))
				{
					List<OthersProvisionsJson>.Enumerator nonCurrProvisions = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersProvisions.GetEnumerator();
					while (nonCurrProvisions.MoveNext())
					{
						OthersProvisionsJson nonCurrProvision = nonCurrProvisions.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = nonCurrProvision.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)nonCurrProvision.OthersAmount)) ? Conversion.Val((object)nonCurrProvision.OthersAmount) : 0.0);
						// Tag source for non-current other provisions is row 42, which is also
						// where their total is written just below.
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[42, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Written after the loop, as with every "others" block. The per-item rows and the
				// total are independent values, both read from the JSON.
				sprBSLiability_Sheet1.Cells[42, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.OthersTotal);
				sprBSLiability_Sheet1.Cells[43, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.Provisions.TotalProvisions);
				sprBSLiability_Sheet1.Cells[44, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.DefrdTaxCurrLiabilites);
				sprBSLiability_Sheet1.Cells[46, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.Advances);
				// Optional list of other non-current liabilities. When it is present, each item
				// becomes a detail row tagged to row 47.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab))
				{
					List<OthersNonCurrLiabIAS>.Enumerator othersNonCurrLiabs = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersNonCurrLiab.GetEnumerator();
					while (othersNonCurrLiabs.MoveNext())
					{
						OthersNonCurrLiabIAS othersNonCurrLiab = othersNonCurrLiabs.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersNonCurrLiab.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)othersNonCurrLiab.OthersAmount)) ? Conversion.Val((object)othersNonCurrLiab.OthersAmount) : 0.0);
						// Row 47's Tag ties these items to the other non-current liabilities total
						// that follows the loop.
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[47, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				sprBSLiability_Sheet1.Cells[47, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.OthersTotal);
				sprBSLiability_Sheet1.Cells[48, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.OtherNonCurLiabilites.TotalOthNonCurrLiab);
				sprBSLiability_Sheet1.Cells[49, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.NonCurrLiabilities.TotalNonCurrLiab);
				// Current liabilities start at row 54 with loans repayable on demand, split into
				// amounts from banks and from other parties, followed by their total.
				sprBSLiability_Sheet1.Cells[54, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FromBanks);
				sprBSLiability_Sheet1.Cells[55, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.FrmOtherParties);
				sprBSLiability_Sheet1.Cells[56, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansRepaybleOnDemand.TotLoansRepaybleOnDemand);
				sprBSLiability_Sheet1.Cells[57, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.LoansFrmRelatedParties);
				sprBSLiability_Sheet1.Cells[58, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.Deposits);
				// Other current borrowings are itemised in the detail grid under row 59's Tag.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans))
				{
					List<BrwngOtherLoansIAS>.Enumerator brwngOtherLoans = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.BrwngOtherLoans.GetEnumerator();
					while (brwngOtherLoans.MoveNext())
					{
						BrwngOtherLoansIAS brwngOtherLoan = brwngOtherLoans.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = brwngOtherLoan.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)brwngOtherLoan.OthersAmount)) ? Conversion.Val((object)brwngOtherLoan.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[59, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Borrowings' OthersTotal and TotalBorrowings come straight from the JSON. Neither
				// is computed from the items above.
				sprBSLiability_Sheet1.Cells[59, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.OthersTotal);
				sprBSLiability_Sheet1.Cells[60, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TotalBorrowings);
				sprBSLiability_Sheet1.Cells[61, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.FinancialLiabBorrowings.TradePayables);
				// Other current financial liabilities occupy rows 63 to 71. Row 70 is the itemised
				// "other payables" line.
				sprBSLiability_Sheet1.Cells[63, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatOnLTDebt);
				sprBSLiability_Sheet1.Cells[64, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.CurrMatFinanceOblg);
				sprBSLiability_Sheet1.Cells[65, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AccrInterest);
				sprBSLiability_Sheet1.Cells[66, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidDividend);
				sprBSLiability_Sheet1.Cells[67, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.AppMonyRecvdAllotSecurities);
				sprBSLiability_Sheet1.Cells[68, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatDeposits);
				sprBSLiability_Sheet1.Cells[69, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.UnpaidMatureDebenture);
				// Each item of the optional other-payables list becomes a detail row linked to row
				// 70.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables))
				{
					List<OthPayablesIAS>.Enumerator othPayables = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthPayables.GetEnumerator();
					while (othPayables.MoveNext())
					{
						OthPayablesIAS othPayable = othPayables.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othPayable.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)othPayable.OthersAmount)) ? Conversion.Val((object)othPayable.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[70, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Row 70 receives the JSON's total for other payables once their detail rows have
				// been appended.
				sprBSLiability_Sheet1.Cells[70, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.OthersTotal);
				sprBSLiability_Sheet1.Cells[71, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OthFinancialLiabilities.TotOthFinancialLiab);
				sprBSLiability_Sheet1.Cells[72, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TottalFinancialLiab);
				// Other current liabilities have two separately itemised lists: other advances,
				// tagged to row 75, and others, tagged to row 76.
				sprBSLiability_Sheet1.Cells[74, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.RevenueRecvdAdvance);
				// First of the two itemised lists in this section. Its rows are appended before
				// the "others" list, so both share one contiguous run in the detail grid.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance))
				{
					List<OtherAdvanceIAS>.Enumerator otherAdvances = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OtherAdvance.GetEnumerator();
					while (otherAdvances.MoveNext())
					{
						OtherAdvanceIAS otherAdvance = otherAdvances.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherAdvance.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)otherAdvance.OthersAmount)) ? Conversion.Val((object)otherAdvance.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[75, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// OthersAdvTotal fills row 75, the summary row that the preceding advance items
				// point to.
				sprBSLiability_Sheet1.Cells[75, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersAdvTotal);
				// The second list in this section continues from wherever the advances loop left
				// detailRow.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others))
				{
					List<OthersIAS>.Enumerator othersCurrLiabs = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.Others.GetEnumerator();
					while (othersCurrLiabs.MoveNext())
					{
						OthersIAS othersCurrLiab = othersCurrLiabs.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersCurrLiab.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)othersCurrLiab.OthersAmount)) ? Conversion.Val((object)othersCurrLiab.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[76, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Row 76 holds the JSON total for the other current liabilities listed just above.
				sprBSLiability_Sheet1.Cells[76, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.OthersTotal);
				sprBSLiability_Sheet1.Cells[77, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.OtherCuurLiabilities.TotalOthCurrLiab);
				// Current provisions start at row 79. Their optional "others" list uses the same
				// JSON shape as the non-current one, but a different item type
				// (OthersProvisionsIAS).
				sprBSLiability_Sheet1.Cells[79, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.ProvosionEmpBenft);
				// Current other provisions are tagged to row 80, so they stay separate from the
				// non-current provisions tagged to row 42.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions))
				{
					List<OthersProvisionsIAS>.Enumerator currProvisions = ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersProvisions.GetEnumerator();
					while (currProvisions.MoveNext())
					{
						OthersProvisionsIAS currProvision = currProvisions.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = currProvision.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)currProvision.OthersAmount)) ? Conversion.Val((object)currProvision.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSLiability_Sheet1.Cells[80, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Rows 80 to 84 finish the liability grid, ending with the JSON's combined equity
				// and liabilities total in row 84.
				sprBSLiability_Sheet1.Cells[80, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.OthersTotal);
				sprBSLiability_Sheet1.Cells[81, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.Provosions.TotalProvosions);
				// Current tax liabilities and the following totals are single values with no
				// detail rows.
				sprBSLiability_Sheet1.Cells[82, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.CurrTaxLiabilities);
				sprBSLiability_Sheet1.Cells[83, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalCurrentLiab);
				sprBSLiability_Sheet1.Cells[84, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.EquityAndLiablities.Liabilities.CurrentLiabilities.TotalEquityLiab);
				// Asset side begins. From here on the same column 6 is written on
				// sprBSAsset_Sheet1, and row numbers restart from that grid's own layout.
				sprBSAsset_Sheet1.Cells[2, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GrossBlock);
				sprBSAsset_Sheet1.Cells[3, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.Depreciation);
				sprBSAsset_Sheet1.Cells[4, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.ImpairmentLosses);
				sprBSAsset_Sheet1.Cells[5, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.NetBlock);
				sprBSAsset_Sheet1.Cells[6, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.CapWrkProg);
				sprBSAsset_Sheet1.Cells[8, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropGrossBlock);
				sprBSAsset_Sheet1.Cells[9, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropDepreciation);
				sprBSAsset_Sheet1.Cells[10, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropImprLosses);
				sprBSAsset_Sheet1.Cells[11, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.InvstPropNetBlock);
				sprBSAsset_Sheet1.Cells[13, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlGrossBlock);
				sprBSAsset_Sheet1.Cells[14, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlImprLosses);
				sprBSAsset_Sheet1.Cells[15, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.GoodWlNetBlock);
				sprBSAsset_Sheet1.Cells[17, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstGrossBlock);
				sprBSAsset_Sheet1.Cells[18, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstAmortisation);
				sprBSAsset_Sheet1.Cells[19, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstImprLosses);
				sprBSAsset_Sheet1.Cells[20, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.OthIntAstNetBlock);
				sprBSAsset_Sheet1.Cells[21, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.IntAstUndrDevlpmnt);
				sprBSAsset_Sheet1.Cells[23, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstGrossBlock);
				sprBSAsset_Sheet1.Cells[24, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstImprLosses);
				sprBSAsset_Sheet1.Cells[25, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.BioAstNetBlock);
				// In the JSON model, the non-current financial assets are nested under
				// PropertyPlantEquip, so every path in this part goes through that object. If it
				// is null, the whole asset section fails.
				sprBSAsset_Sheet1.Cells[29, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.ListedEquities);
				sprBSAsset_Sheet1.Cells[30, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.UnListedEquities);
				sprBSAsset_Sheet1.Cells[31, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.Total);
				sprBSAsset_Sheet1.Cells[32, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstPrfShares);
				sprBSAsset_Sheet1.Cells[33, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstGovtTrust);
				sprBSAsset_Sheet1.Cells[34, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInDebenture);
				sprBSAsset_Sheet1.Cells[35, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInMutualFunds);
				sprBSAsset_Sheet1.Cells[36, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.InvstInPartnershpFirm);
				// Other non-current investments are itemised in the detail grid and tagged with
				// asset row 37.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment))
				{
					List<OtherInvestmentIAS>.Enumerator otherInvestments = ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OtherInvestment.GetEnumerator();
					while (otherInvestments.MoveNext())
					{
						OtherInvestmentIAS otherInvestment = otherInvestments.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherInvestment.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)otherInvestment.OthersAmount)) ? Conversion.Val((object)otherInvestment.OthersAmount) : 0.0);
						// This Tag comes from sprBSAsset_Sheet1, not the liability grid. One
						// detail grid holds rows pointing into both balance sheet grids, and only
						// the Tag tells them apart.
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[37, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Row 37 is filled with the JSON's other-investments total after the items above
				// are listed.
				sprBSAsset_Sheet1.Cells[37, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.OthersTotal);
				sprBSAsset_Sheet1.Cells[38, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Investments.TotalNonCurrentInvst);
				// Non-current trade receivables (secured, unsecured, doubtful, total) fill rows 40
				// to 43.
				sprBSAsset_Sheet1.Cells[40, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.SecuredConsGoods);
				sprBSAsset_Sheet1.Cells[41, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
				sprBSAsset_Sheet1.Cells[42, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.Doubtful);
				sprBSAsset_Sheet1.Cells[43, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
				sprBSAsset_Sheet1.Cells[45, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.SecurityDepsts);
				sprBSAsset_Sheet1.Cells[46, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansRltdParties);
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans))
				{
					// The full type name is needed because the short name OtherLoansIAS resolves
					// to the current-asset loan type imported at the top. This enumerator walks
					// the non-current loan list.
					List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS>.Enumerator nonCurrOtherLoans = ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OtherLoans.GetEnumerator();
					while (nonCurrOtherLoans.MoveNext())
					{
						BriteRex.API21.ITR6U_24MainJson.ITRJSon.PARTA_BSIndASJSon.AssetsIAS.NonCurrAssetsIAS.PropertyPlantEquipIAS.FinancialAssetsIAS.LoansIAS.OtherLoansIAS nonCurrOtherLoan = nonCurrOtherLoans.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = nonCurrOtherLoan.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)nonCurrOtherLoan.OthersAmount)) ? Conversion.Val((object)nonCurrOtherLoan.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[47, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				sprBSAsset_Sheet1.Cells[47, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.OthersTotal);
				sprBSAsset_Sheet1.Cells[48, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.TotalLoans);
				// Loan breakdown rows 50 to 52 come after the loans total and are written as
				// independent JSON values.
				sprBSAsset_Sheet1.Cells[50, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansBPPurpose);
				sprBSAsset_Sheet1.Cells[51, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansNotBPPurpose);
				sprBSAsset_Sheet1.Cells[52, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.Loans.LoansToShrHolders);
				// Other non-current financial assets: bank deposits, other deposits, their total
				// and deferred tax assets in rows 54 to 57.
				sprBSAsset_Sheet1.Cells[54, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.BankDeposits);
				sprBSAsset_Sheet1.Cells[55, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.OtherDeposits);
				sprBSAsset_Sheet1.Cells[56, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.TotalOthFinancialAsst);
				sprBSAsset_Sheet1.Cells[57, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherFinacialAssets.DefrdTaxAsst);
				sprBSAsset_Sheet1.Cells[59, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.CapitalAdvanc);
				sprBSAsset_Sheet1.Cells[60, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.AdvancOthCapital);
				// Optional list of other non-current assets, added to the detail grid under asset
				// row 61's Tag.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst))
				{
					List<OtherNonCurrAsstIAS>.Enumerator otherNonCurrAssets = ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OtherNonCurrAsst.GetEnumerator();
					while (otherNonCurrAssets.MoveNext())
					{
						OtherNonCurrAsstIAS otherNonCurrAsset = otherNonCurrAssets.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherNonCurrAsset.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)otherNonCurrAsset.OthersAmount)) ? Conversion.Val((object)otherNonCurrAsset.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[61, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Rows 61 to 64 close the non-current asset section with values taken as given
				// from the JSON.
				sprBSAsset_Sheet1.Cells[61, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.OthersTotal);
				sprBSAsset_Sheet1.Cells[62, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);
				sprBSAsset_Sheet1.Cells[63, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.NonCurrAsstDueShrHldr);
				sprBSAsset_Sheet1.Cells[64, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.NonCurrAssets.PropertyPlantEquip.FinancialAssets.OtherNonCurrentAssets.TotalNonCurrAsst);
				// Current assets start with inventories in rows 67 to 74. Each is a single value
				// with no detail rows.
				sprBSAsset_Sheet1.Cells[67, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.RawMaterials);
				sprBSAsset_Sheet1.Cells[68, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.WorkInProgress);
				sprBSAsset_Sheet1.Cells[69, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.FinishedGoods);
				sprBSAsset_Sheet1.Cells[70, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StockInTrade);
				sprBSAsset_Sheet1.Cells[71, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.StoresSpares);
				sprBSAsset_Sheet1.Cells[72, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.LooseTools);
				sprBSAsset_Sheet1.Cells[73, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.Others);
				sprBSAsset_Sheet1.Cells[74, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.Inventories.TotalInventories);
				// Current investments in rows 78 to 87 follow the same field layout as the
				// non-current ones, but are read from CurrentAssets.FinancialAssets.
				sprBSAsset_Sheet1.Cells[78, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.ListedEquities);
				sprBSAsset_Sheet1.Cells[79, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.UnListedEquities);
				sprBSAsset_Sheet1.Cells[80, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.Total);
				sprBSAsset_Sheet1.Cells[81, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstPrfShares);
				sprBSAsset_Sheet1.Cells[82, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstGovtTrust);
				sprBSAsset_Sheet1.Cells[83, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInDebenture);
				sprBSAsset_Sheet1.Cells[84, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInMutualFunds);
				sprBSAsset_Sheet1.Cells[85, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.InvstInPartnershpFirm);
				// Unlike the non-current investments block, this section writes no detail rows.
				// OtherInvestment is placed in row 86 through Conversion.Val like any scalar.
				sprBSAsset_Sheet1.Cells[86, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.OtherInvestment);
				sprBSAsset_Sheet1.Cells[87, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Investments.TotalCurrentInvst);
				sprBSAsset_Sheet1.Cells[89, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.SecuredConsGoods);
				sprBSAsset_Sheet1.Cells[90, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.UnSecuredConsGoods);
				sprBSAsset_Sheet1.Cells[91, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.Doubtful);
				sprBSAsset_Sheet1.Cells[92, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TradeReceivables.TotalTradeReceivbls);
				// Cash and cash equivalents occupy rows 94 to 99. Bank balances, cheques and
				// drafts in hand, and cash on hand come first.
				sprBSAsset_Sheet1.Cells[94, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BalancesWithBanks);
				sprBSAsset_Sheet1.Cells[95, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.ChequeDraftsInHand);
				sprBSAsset_Sheet1.Cells[96, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.CashOnHand);
				// Other cash items are itemised in the detail grid and tagged with asset row 97.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls))
				{
					List<OtherCashDtlsIAS>.Enumerator otherCashDtls = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OtherCashDtls.GetEnumerator();
					while (otherCashDtls.MoveNext())
					{
						OtherCashDtlsIAS otherCashDtl = otherCashDtls.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = otherCashDtl.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)otherCashDtl.OthersAmount)) ? Conversion.Val((object)otherCashDtl.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[97, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// From here the cash and current-loan values are assigned without Conversion.Val.
				// The cell receives the JSON property's own value and type, so it is not forced
				// into a Double as with the rows above.
				sprBSAsset_Sheet1.Cells[97, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.OthersTotal;
				sprBSAsset_Sheet1.Cells[98, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.TotalCashEquivalents;
				sprBSAsset_Sheet1.Cells[99, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CashEquivalents.BankBalanceOther;
				// Current loans occupy rows 101 to 108, with the itemised other-loans line at row
				// 103.
				sprBSAsset_Sheet1.Cells[101, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.SecurityDepsts;
				sprBSAsset_Sheet1.Cells[102, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansRltdParties;
				// This loop uses the short OtherLoansIAS name, which is the current-asset loan
				// item type brought in by the static import.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans))
				{
					// Items are tagged to asset row 103, which keeps them apart from the
					// non-current loan items tagged to row 47.
					List<OtherLoansIAS>.Enumerator currOtherLoans = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OtherLoans.GetEnumerator();
					while (currOtherLoans.MoveNext())
					{
						OtherLoansIAS currOtherLoan = currOtherLoans.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = currOtherLoan.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)currOtherLoan.OthersAmount)) ? Conversion.Val((object)currOtherLoan.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[103, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// Current-loan totals and breakdown rows are again copied as the raw property
				// values, without numeric parsing.
				sprBSAsset_Sheet1.Cells[103, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.OthersTotal;
				sprBSAsset_Sheet1.Cells[104, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.TotalLoans;
				sprBSAsset_Sheet1.Cells[106, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansBPPurpose;
				sprBSAsset_Sheet1.Cells[107, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansNotBPPurpose;
				sprBSAsset_Sheet1.Cells[108, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.Loans.LoansToShrHolders;
				// Conversion.Val is used again for the remaining current financial asset totals
				// and current tax assets in rows 109 to 111.
				sprBSAsset_Sheet1.Cells[109, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherFinancialAsst);
				sprBSAsset_Sheet1.Cells[110, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.TotalFinancialAsst);
				sprBSAsset_Sheet1.Cells[111, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.CurrentTaxAsst);
				sprBSAsset_Sheet1.Cells[113, valueColumn].Value = (object)Conversion.Val((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.AdvancOthCapital);
				// The last itemised list: other current assets, appended to the detail grid under
				// asset row 114's Tag. After it, detailRow is not used again.
				if (!Information.IsNothing((object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts))
				{
					List<OthersCurrentAsstsIAS>.Enumerator othersCurrAssets = ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersCurrentAssts.GetEnumerator();
					while (othersCurrAssets.MoveNext())
					{
						OthersCurrentAsstsIAS othersCurrAsset = othersCurrAssets.Current;
						if (detailRow >= sprIASDetails_Sheet1.RowCount - 1)
						{
							sprIASDetails_Sheet1.RowCount++;
						}
						sprIASDetails_Sheet1.Cells[detailRow, 0].Text = othersCurrAsset.OthersDesc;
						sprIASDetails_Sheet1.Cells[detailRow, 1].Text = Conversions.ToString((!Information.IsNothing((object)othersCurrAsset.OthersAmount)) ? Conversion.Val((object)othersCurrAsset.OthersAmount) : 0.0);
						sprIASDetails_Sheet1.Cells[detailRow, 2].Text = Conversions.ToString((object)sprBSAsset_Sheet1.Cells[114, 5].Tag);
						sprIASDetails_Sheet1.Cells[detailRow, 3].Text = "IASBS";
						detailRow++;
					}
				}
				// The final three asset rows take the raw JSON values, ending with total current
				// assets in row 116.
				sprBSAsset_Sheet1.Cells[114, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.OthersTotal;
				sprBSAsset_Sheet1.Cells[115, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalOthCurrentAsst;
				sprBSAsset_Sheet1.Cells[116, valueColumn].Value = (object)ITR6.PARTA_BSIndAS.Assets.CurrentAssets.FinancialAssets.OtherCurrentAssets.TotalCurrAsst;
				// The asset grid's change handler is called directly, with null for both sender
				// and event arguments, after every asset cell has been set. Anything it derives
				// from the grid therefore sees the complete import, not a partly filled sheet.
				sprBSAsset_Change(null, null);
				// The liability grid's handler is called the same way, last, once both grids and
				// the shared detail grid hold all imported values.
				sprBSLiability_Change(null, null);
			}
		}
	}
}
