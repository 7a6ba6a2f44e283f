/*
 * Loads the MAT credit, Schedule UD and Schedule ICDS sections of an imported ITR6 JSON object
 * into this form's text boxes and FarPoint Spread sheets. ImportScheduleMATC writes the MATC
 * sheet's credit rows, but only where the assessment year already in a row matches the entry, and
 * then fills two fixed summary rows. ImportScheduleUD fills the UD sheet from row 1, growing it as
 * needed, then packs the ICDS categories into consecutive rows. Both methods share the form field
 * i as a row cursor: ImportScheduleMATC resets it, but ImportScheduleUD takes it as its first ICDS
 * row without resetting it, so whatever value is left in i decides where ICDS rows start.
 */
using System.Resources;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;

namespace ElveTra
{
	public partial class frmITR6U_25 : Form
	{
		/// <summary>
		/// Credit entries are placed by position, not searched: entry k (counting from zero) can
		/// only land in row k+1, and only if column 1 of that row already holds the same year, so
		/// the year column must be filled before this runs.
		/// </summary>
		private void ImportScheduleMATC(ref ITR6JSon ITR6)
		{
			txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxUs115JBCurrAssYr);
			txtTaxOthProvCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxOthProvCurrAssYr);
			txtAmtOfTaxWithCred.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtOfTaxWithCred);
			// i stays 0 when the credit list is null; otherwise it ends at the entry count plus
			// one, e.g. three entries leave i at 4, and the field keeps that value after this
			// call.
			i = 0;
			if (!Information.IsNothing(ITR6.ScheduleMATC.UtilMATCredAvl))
			{
				i = 1;
				foreach (UtilMATCredAvlJSon item in ITR6.ScheduleMATC.UtilMATCredAvl)
				{
					// Late-bound VB equality with binary (case-sensitive) text compare; on a
					// mismatch the row is left unchanged and that entry is dropped, but later
					// entries still compare against their own rows because i advances regardless.
					if (Operators.ConditionalCompareObjectEqual(sprMATC_Sheet1.Cells[i, 1].Value, item.AssYr, TextCompare: false))
					{
						sprMATC_Sheet1.Cells[i, 2].Value = item.MATCredGross;
						sprMATC_Sheet1.Cells[i, 3].Value = item.MATCredSetOff;
						sprMATC_Sheet1.Cells[i, 4].Value = item.MATCredBF;
						sprMATC_Sheet1.Cells[i, 5].Value = item.MATCredUtilCurrYr;
						sprMATC_Sheet1.Cells[i, 6].Value = item.BalMATCredCF;
					}
					// Checked, so an overflow throws OverflowException instead of wrapping.
					i = checked(i + 1);
				}
			}
			// Rows 16 and 17 are written from scalar fields whether or not the list was present:
			// row 16 takes the current-year gross and balance, row 17 the totals.
			sprMATC_Sheet1.Cells[16, 2].Value = ITR6.ScheduleMATC.MATCredGrossCurAY;
			sprMATC_Sheet1.Cells[16, 6].Value = ITR6.ScheduleMATC.BalMATCredCFCurAY;
			sprMATC_Sheet1.Cells[17, 2].Value = ITR6.ScheduleMATC.BalMATCredCFCurAY;
			sprMATC_Sheet1.Cells[17, 3].Value = ITR6.ScheduleMATC.TotMatCredGross;
			sprMATC_Sheet1.Cells[17, 4].Value = ITR6.ScheduleMATC.TotMatCredBF;
			sprMATC_Sheet1.Cells[17, 5].Value = ITR6.ScheduleMATC.TotMatCredUtilCurrYr;
			sprMATC_Sheet1.Cells[17, 6].Value = ITR6.ScheduleMATC.TotBalMATCredCF;
			txtAmtTaxCredUs115JAA.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtTaxCredUs115JAA);
			txtAmtMATLiabAllAssYrAvailSubseqYr.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtMATLiabAllAssYrAvailSubseqYr);
		}

		/// <summary>
		/// Also fills the ICDS sheet, whose starting row comes from the shared cursor i as it
		/// stands on entry.
		/// </summary>
		private void ImportScheduleUD(ref ITR6JSon ITR6)
		{
			if (!Information.IsNothing(ITR6.ITRScheduleUD))
			{
				// Row 0 is reserved for the current assessment year; the per-year rows start at
				// row 1.
				sprSchUD_Sheet1.Cells[0, 0].Text = ITR6.ITRScheduleUD.CurrAssYr;
				sprSchUD_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurBalCFNY);
				sprSchUD_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurAllowBalCFNY);
				// Per-year rows are counted in a short, so more than 32767 entries would overflow
				// and throw under the checked increment below.
				short num = 1;
				if (!Information.IsNothing(ITR6.ITRScheduleUD) && !Information.IsNothing(ITR6.ITRScheduleUD.ScheduleUD))
				{
					foreach (ScheduleUDJSon item in ITR6.ITRScheduleUD.ScheduleUD)
					{
						// Keeps a spare row below the one about to be written: with RowCount 5,
						// writing row 4 first grows the sheet to 6 rows.
						if (num >= checked(sprSchUD_Sheet1.RowCount - 1))
						{
							FarPoint.Win.Spread.SheetView sprSchUD_Sheet = sprSchUD_Sheet1;
							checked
							{
								sprSchUD_Sheet.RowCount++;
							}
						}
						sprSchUD_Sheet1.Cells[num, 0].Text = item.AssYr;
						sprSchUD_Sheet1.Cells[num, 1].Value = item.AmtBFUD;
						sprSchUD_Sheet1.Cells[num, 2].Value = item.AmtAdjOptTaxUs115BAA;
						sprSchUD_Sheet1.Cells[num, 3].Value = item.AmtDeprSOCY;
						// Columns 4 to 7 go through VB Val, which reads only the leading numeric
						// part of text, so "120abc" becomes 120 and text with no leading digits
						// becomes 0; columns 1 to 3 are stored as they arrive.
						sprSchUD_Sheet1.Cells[num, 4].Value = Conversion.Val((object)item.BalCFNY);
						sprSchUD_Sheet1.Cells[num, 5].Value = Conversion.Val((object)item.AmtBFUAllow);
						sprSchUD_Sheet1.Cells[num, 6].Value = Conversion.Val((object)item.AmtAllowSOCY);
						sprSchUD_Sheet1.Cells[num, 7].Value = Conversion.Val((object)item.AllowBalCFNY);
						num = checked((short)(num + 1));
					}
				}
				// The 115BAA total goes to txtUD7, not to the next box in sequence, so the box
				// numbers do not follow column order.
				txtUD1.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUDepritAmt);
				txtUD7.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotAmtAdjOptTaxUs115BAA);
				txtUD2.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrdepritSetoffInc);
				txtUD3.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotDepritBalCFNY);
				txtUD4.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUAllowAmt);
				txtUD5.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrAllowSetoffInc);
				txtUD6.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotalBalCFNY);
			}
			if (!Information.IsNothing(ITR6.ScheduleICDS))
			{
				// Each of the ten categories below that is present writes one row (label,
				// increase, decrease, net effect), appends one row to the sheet and advances i;
				// absent ones are skipped with no blank row, so present categories always appear
				// packed in this fixed order.
				if (!Information.IsNothing(ITR6.ScheduleICDS.AccPolicyAmtDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
					// Both locals refer to the same sheet as sprSchICDS_Sheet1; the extra names
					// change nothing.
					FarPoint.Win.Spread.SheetView sprSchICDS_Sheet = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet;
					checked
					{
						sheetView.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.InventoriesValueDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation of Inventories";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.InventoriesValueDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView2 = sheetView;
					checked
					{
						sheetView2.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.ConstContractsAmtDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView3 = sheetView;
					checked
					{
						sheetView3.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.RevenueRcgAmtDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView4 = sheetView;
					checked
					{
						sheetView4.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.TangibleFixedAssetDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView5 = sheetView;
					checked
					{
						sheetView5.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.ForeignExgRatesDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes in Foreign Exchange Rates";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView6 = sheetView;
					checked
					{
						sheetView6.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.GovtGrantsDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.GovtGrantsDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView7 = sheetView;
					checked
					{
						sheetView7.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.SecuritiesDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.SecuritiesDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView8 = sheetView;
					checked
					{
						sheetView8.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.BorrowingCostsDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView9 = sheetView;
					checked
					{
						sheetView9.RowCount++;
					}
					i = checked(i + 1);
				}
				if (!Information.IsNothing(ITR6.ScheduleICDS.ProvAssetsDetl))
				{
					sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities and Contingent Assets";
					sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
					sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ProvAssetsDetl.NetEffect;
					FarPoint.Win.Spread.SheetView sheetView = sprSchICDS_Sheet1;
					FarPoint.Win.Spread.SheetView sheetView10 = sheetView;
					checked
					{
						sheetView10.RowCount++;
					}
					i = checked(i + 1);
				}
				// Totals go to text boxes rather than the sheet and do not move i.
				if (!Information.IsNothing(ITR6.ScheduleICDS.TotalNetAmtDetl))
				{
					txtSchICDSTotal.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
					txtSchICDSTotalNegative.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
				}
			}
			// Runs even when ScheduleICDS is null, so the sheet always ends with a row beyond the
			// cursor: with i at 5 and RowCount 6, the sheet grows to 7.
			if (i >= checked(sprSchICDS_Sheet1.RowCount - 1))
			{
				FarPoint.Win.Spread.SheetView sprSchICDS_Sheet = sprSchICDS_Sheet1;
				checked
				{
					sprSchICDS_Sheet.RowCount++;
				}
			}
			// Calls the sheet's change handler directly with null sender and event arguments,
			// after all ICDS rows are written, so it sees the whole imported sheet.
			sprSchICDS_Change(null, null);
		}
	}
}
