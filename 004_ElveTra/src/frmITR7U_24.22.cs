/*
 * Copies an already-parsed ITR-7 JSON object into this form's spreadsheet grids and one data
 * table. Each of the three methods reads one section of the object passed by ref. The special-rate
 * schedule goes into sprIncChargebleIT3, adding rows as needed. The balance sheet goes into fixed
 * cells of column 6, with its other-reserve entries appended to dtBS_OthRes. The current-year loss
 * set-off goes into fixed rows of sprCurrYearSetoff. ImportScheduleSI and ImportScheduleCYLA share
 * the form-level counter i, and each sets it again before use, so calling one does not disturb the
 * other.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using System.Xml.Serialization;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.Win32;
using Newtonsoft.Json;
using Syncfusion.DocIO;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Syncfusion.Pdf.Parsing;
using BriteRex.API21;
using static BriteRex.API21.ITR7U_24MainJson;

namespace ElveTra
{
	public partial class frmITR7U_24 : Form
	{

		/// <summary>
		/// Writes one grid row per SplCodeRateTax entry, starting at row 0, then the two totals,
		/// and finally runs the grid's change handler. If ScheduleSI or its list is null, no rows
		/// or totals are written, but the change handler still runs.
		/// </summary>
		private void ImportScheduleSI(ref ITR7Json ITR7)
		{
			// Inside checked arithmetic, an overflow of i or RowCount throws OverflowException
			// instead of wrapping around.
			checked
			{
				// i is a form field rather than a local, so it must be reset here for writing to
				// start at the first grid row.
				i = 0;
				if (!Information.IsNothing(ITR7.ScheduleSI) && !Information.IsNothing(ITR7.ScheduleSI.SplCodeRateTax))
				{
					using (List<ITR7Json.ScheduleSIJson.SplCodeRateTaxJson>.Enumerator enumerator = ITR7.ScheduleSI.SplCodeRateTax.GetEnumerator())
					{
						while (enumerator.MoveNext())
						{
							ITR7Json.ScheduleSIJson.SplCodeRateTaxJson current = enumerator.Current;
							// This test is made once per entry and adds at most one row each time,
							// growing the grid to leave spare rows past the entry count. For
							// example, with 5 entries and RowCount 5, the first pass gives 5 >= 4
							// and RowCount becomes 6. The second gives 5 >= 5 and it becomes 7.
							// The third gives 5 >= 6, which is false, so growth stops.
							if (ITR7.ScheduleSI.SplCodeRateTax.Count >= sprIncChargebleIT3_Sheet1.RowCount - 1)
							{
								SheetView sheetView = sprIncChargebleIT3_Sheet1;
								sheetView.RowCount = sheetView.RowCount + 1;
							}
							// Separately guarantees that row i exists before any cell in it is
							// written, whatever the test above decided.
							if (i >= sprIncChargebleIT3_Sheet1.RowCount)
							{
								SheetView sheetView2 = sprIncChargebleIT3_Sheet1;
								sheetView2.RowCount = sheetView2.RowCount + 1;
							}
							sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = RuntimeHelpers.GetObjectValue(current.SecCode);
							// Val reads the leading numeric part of the value, and text it cannot
							// parse yields 0. The result is stored divided by 100, so a rate of 15
							// is written as 0.15.
							sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(current.SplRatePercent) / 100.0);
							sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(current.SplRateInc);
							sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(current.SplRateIncTax);
							// The taxable-income column is given the raw value rather than text,
							// unlike columns 1 to 3.
							sprIncChargebleIT3_Sheet1.Cells[i, 4].Value = current.SplTaxIncome;
							i++;
						}
					}
					// Both totals are taken as given in the JSON; they are not summed from the
					// rows written above.
					txtSchdSITotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateInc);
					txtSITAXTotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateIncTax);
				}
				// Calls the grid's change handler directly, with a new placeholder sender and a
				// change at cell (0, 0). Whatever that handler recalculates therefore runs after
				// every import, including one that wrote no rows.
				sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
			}
		}

		/// <summary>
		/// Places balance-sheet values in column 6 at fixed row indices that must match the sheet's
		/// layout. Rows 9, 15, 16, 21, 22, 25, 34, 35 and 42 are not written, and any row moved in
		/// the sheet needs its index changed here. Of the nested sections, only OtherReserve is
		/// tested for null. PARTA_BS, SourcesOfFund, OwnFund, LongTermBorrowings,
		/// ApplicationOfFunds and the objects nested under ApplicationOfFunds are read without a
		/// null check.
		/// </summary>
		private void ImportPatA_BS(ref ITR7Json ITR7)
		{
			sprBalanceSheet_Sheet1.Cells[2, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G;
			sprBalanceSheet_Sheet1.Cells[3, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus;
			sprBalanceSheet_Sheet1.Cells[4, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc;
			sprBalanceSheet_Sheet1.Cells[5, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11;
			sprBalanceSheet_Sheet1.Cells[6, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc;
			// A null OtherReserve list skips adding rows, and the later total cells are still
			// written.
			if (!Information.IsNothing(ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve))
			{
				using (List<ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>.Enumerator enumerator = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.GetEnumerator())
				{
					while (enumerator.MoveNext())
					{
						ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson current = enumerator.Current;
						// Each reserve entry becomes a new row, keyed by the current assessee
						// number and assessment year and marked "ITR-7". Rows are appended to
						// whatever dtBS_OthRes already holds.
						DataRow dataRow = dtBS_OthRes.NewRow();
						dataRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
						dataRow["AY"] = TPITRMod1.strAY;
						dataRow["Description"] = ITRDetailsTag;
						dataRow["Col1"] = current.Nature;
						dataRow["Col2"] = current.Amount;
						dataRow["ITRType"] = "ITR-7";
						dtBS_OthRes.Rows.Add(dataRow);
					}
				}
			}
			// The total of other reserves comes from the JSON rather than from summing the entries
			// added above.
			sprBalanceSheet_Sheet1.Cells[7, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve;
			sprBalanceSheet_Sheet1.Cells[8, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund;
			// Rows 10 to 14 hold the borrowing figures, advances and the total of sources of
			// funds.
			sprBalanceSheet_Sheet1.Cells[10, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan;
			sprBalanceSheet_Sheet1.Cells[11, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan;
			sprBalanceSheet_Sheet1.Cells[12, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund;
			sprBalanceSheet_Sheet1.Cells[13, 6].Value = ITR7.PARTA_BS.SourcesOfFund.Advances;
			sprBalanceSheet_Sheet1.Cells[14, 6].Value = ITR7.PARTA_BS.SourcesOfFund.TotSourceFund;
			// The application-of-funds block starts at row 17, after the gap below the
			// sources-of-funds total.
			sprBalanceSheet_Sheet1.Cells[17, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock;
			sprBalanceSheet_Sheet1.Cells[18, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation;
			sprBalanceSheet_Sheet1.Cells[19, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock;
			sprBalanceSheet_Sheet1.Cells[20, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.Investements;
			sprBalanceSheet_Sheet1.Cells[23, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory;
			sprBalanceSheet_Sheet1.Cells[24, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor;
			sprBalanceSheet_Sheet1.Cells[26, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks;
			sprBalanceSheet_Sheet1.Cells[27, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand;
			sprBalanceSheet_Sheet1.Cells[28, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others;
			sprBalanceSheet_Sheet1.Cells[29, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents;
			sprBalanceSheet_Sheet1.Cells[30, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets;
			sprBalanceSheet_Sheet1.Cells[31, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets;
			sprBalanceSheet_Sheet1.Cells[32, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances;
			sprBalanceSheet_Sheet1.Cells[33, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total;
			// Current liabilities and provisions start at row 36, after a two-row gap following
			// the loans and advances total.
			sprBalanceSheet_Sheet1.Cells[36, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor;
			sprBalanceSheet_Sheet1.Cells[37, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable;
			sprBalanceSheet_Sheet1.Cells[38, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions;
			sprBalanceSheet_Sheet1.Cells[39, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions;
			sprBalanceSheet_Sheet1.Cells[40, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions;
			sprBalanceSheet_Sheet1.Cells[41, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets;
			// Row 43 holds the total application of funds, and rows 44 and 45 hold the two amounts
			// outside the US11_5 investment modes.
			sprBalanceSheet_Sheet1.Cells[43, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds;
			sprBalanceSheet_Sheet1.Cells[44, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5;
			sprBalanceSheet_Sheet1.Cells[45, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5;
		}

		/// <summary>
		/// Fills the set-off grid at fixed positions. Row 0 holds the current-year loss totals,
		/// rows 1 to 13 hold one head each, and rows 15 and 16 hold the totals set off and the
		/// balances left. Within each head's row, column 1 is the income, columns 2 to 4 are the
		/// HP, business and other-source loss set-offs, and column 5 is the income after set-off.
		/// Each head is written only if its node is not null. ScheduleCYLA itself and each present
		/// head's IncCYLA are read without a check.
		/// </summary>
		private void ImportScheduleCYLA(ref ITR7Json ITR7)
		{
			checked
			{
				// i is assigned an explicit row before every block, so a skipped head never shifts
				// the rows below it.
				i = 0;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.TotalCurYr))
				{
					// The totals row has no income figure, so column 1 stays unwritten and only
					// the three loss columns are filled.
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse;
				}
				i = 1;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.HP))
				{
					// The house-property row writes columns 1, 3, 4 and 5. Its HP-loss column 2 is
					// left unwritten.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 2;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.BusProfExclSpecProf))
				{
					// The business, speculation and specified-business rows (2 to 4) leave column
					// 3 unwritten, which is the business-loss set-off column.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 3;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.SpeculationIncome))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 4;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.SpecifiedBusIncome))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 5;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.STCG15Per))
				{
					// The capital-gains rows 5 to 11 fill all five columns, because each of the
					// three losses can be set off against them.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 6;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.STCG30Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 7;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.STCGAppRate))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 8;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.STCGDTAARate))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 9;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.LTCG10Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 10;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.LTCG20Per))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 11;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.LTCGDTAARate))
				{
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 12;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery))
				{
					// The other-sources row leaves column 4 unwritten, which is the other-source
					// loss set-off column.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff;
				}
				i = 13;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.ProfitFrmRaceHorse))
				{
					// The race-horse row fills all five columns, including column 4, unlike the
					// other-sources row above.
					sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead;
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff;
				}
				// Row 14 is skipped: i jumps from 13 to 15 and nothing in this method writes row
				// 14.
				i = 15;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.TotalLossSetOff))
				{
					// The totals set off across all heads go in columns 2 to 4 of row 15, matching
					// the loss columns of row 0.
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff;
				}
				i = 16;
				if (!Information.IsNothing(ITR7.ScheduleCYLA.LossRemAftSetOff))
				{
					// Row 16 holds the loss left in each of the three columns after set-off, as
					// given in the JSON rather than computed from rows 0 and 15.
					sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff;
					sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff;
				}
			}
		}
	}
}
