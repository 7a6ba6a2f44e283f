/*
 * Copies an already-parsed ITR-7 return object into this form's spreadsheet grids, text boxes and
 * the other-reserve data table. ImportScheduleSI writes one grid row per special-rate entry,
 * adding rows as needed, copies the two totals and then runs the grid's change handler by hand.
 * ImportPatA_BS writes balance-sheet amounts into fixed cells of column 6 and appends each
 * other-reserve entry as a row of dtBS_OthRes. ImportScheduleCYLA writes current-year loss set-off
 * figures into fixed rows 0 to 18. The counter i lives outside these methods and each method sets
 * it before use. Each method takes the return by ref but only reads from it.
 */
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win;
using FarPoint.Win.Spread;
using Microsoft.CSharp;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using OpenQA.Selenium;
using OpenQA.Selenium.Chrome;
using Syncfusion.DocIO.DLS;
using Syncfusion.DocToPDFConverter;
using Syncfusion.Pdf;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using BriteRex.API21;
using System.Diagnostics.Eventing.Reader;
using System.Security.Policy;
using static ElveTra.TPITRMod1;
using System.Security.Cryptography;


namespace ElveTra
{
    public partial class frmITR7_25 : Form
    {
        /// <summary>
        /// Copied into the Description column of every row that ImportPatA_BS adds to dtBS_OthRes,
        /// with whatever value it holds when that method runs.
        /// </summary>
        private string ITRDetailsTag;

        /// <summary>
        /// Fills sprIncChargebleIT3 from ScheduleSI.SplCodeRateTax, one row per entry in list order
        /// starting at row 0, then sets the two total boxes. The totals are copied from the return,
        /// not summed from the rows.
        /// </summary>
        private void ImportScheduleSI(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // i is shared with other code, so it must be reset here. Otherwise a value left over
            // from an earlier import would push the first entry down the grid.
            i=0;
            // Both ScheduleSI and its list must be non-null. If either is null, no row and neither
            // total box is written, and only the change handler call at the end runs.
            if(!( (ITR7.ScheduleSI ==null) ) && !( (ITR7.ScheduleSI.SplCodeRateTax ==null) )){
                { 
                    List<ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson> auto = ITR7.ScheduleSI.SplCodeRateTax;
                    foreach(ITR7_25MainJson.ITR7Json.ScheduleSIJson.SplCodeRateTaxJson SplCodeRateTax1 in auto ){
						// Adds a row while RowCount is at most the entry count plus one, which
						// leaves spare rows after the data. For example, 3 entries and 4 rows give
						// 3 >= 3 on the first pass, so the grid grows to 5 rows. On the next pass
						// 3 >= 4 is false and the grid stays at 5.
						if(ITR7.ScheduleSI.SplCodeRateTax.Count >= checked( sprIncChargebleIT3_Sheet1.RowCount - 1 )){
							FarPoint.Win.Spread.SheetView print;
							print=sprIncChargebleIT3_Sheet1;
							print.RowCount=checked(print.RowCount + 1);
						}
						// Makes sure row i exists before its cells are indexed, in case the check
						// above added no row on this pass.
						if(i >= sprIncChargebleIT3_Sheet1.RowCount){
							FarPoint.Win.Spread.SheetView print1;
							print1=sprIncChargebleIT3_Sheet1;
							print1.RowCount=checked(print1.RowCount + 1);
						}
						sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = RuntimeHelpers.GetObjectValue( SplCodeRateTax1.SecCode );
						// Val reads the rate as a number and the cell shows it as a fraction, so a
						// rate of 30 becomes "0.3". Text that does not start with a number reads
						// as 0.
						sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val( SplCodeRateTax1.SplRatePercent ) / 100);
						sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(SplCodeRateTax1.SplRateInc);
						sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(SplCodeRateTax1.SplRateIncTax);
						// Assigned as Value, unlike columns 1 to 3, which get text. The cell
						// therefore keeps the value's own type rather than a string.
						sprIncChargebleIT3_Sheet1.Cells[i, 4].Value = SplCodeRateTax1.SplTaxIncome;
						// In a checked block, an overflow of i would raise OverflowException
						// rather than wrap to a negative row index.
						checked{
							i=i + 1;
						}
					}
                }
                // Runs only when the list exists. If the list is null, the total boxes keep their
                // previous contents.
                txtSchdSITotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateInc);
				txtSITAXTotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateIncTax);
			}
			// Calls the grid's change handler directly, with a fresh object as sender and event
			// data for cell 0,0 on a new SpreadView that wraps the grid. This runs whatever the
			// handler does once after every import, even when nothing was imported.
			sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
		}

        /// <summary>
        /// Writes PARTA_BS into column 6 of sprBalanceSheet at hard-coded rows. It also appends the
        /// other-reserve list to dtBS_OthRes. Nothing checks PARTA_BS, SourcesOfFund, OwnFund,
        /// ApplicationOfFunds or their nested parts for null, so any of them missing raises
        /// NullReferenceException partway through. Cells written before that point keep their new
        /// values.
        /// </summary>
        private void ImportPatA_BS(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Rows 2 to 8 take the own-fund figures. Rows this method never writes (9, 15, 16, 21,
            // 22, 25, 34, 35 and 42) keep whatever they already hold.
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G);
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus);
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc);
            sprBalanceSheet_Sheet1.Cells[5, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11);
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc);

            // Despite its name, this is a DataRow, reused for each reserve entry.
            DataRow dt;
            // A null OtherReserve list adds no rows. The fixed cells are still written, both
            // before and after this block.
            if(!( (ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve ==null) )){
                { 
                    List<ITR7_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson> auto = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve;
                    foreach(ITR7_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson OtherReserve in auto ){
						// NewRow gives a row with dtBS_OthRes's schema, so the table needs the six
						// columns named below. Rows are only added here, so rows already in the
						// table stay and each call appends the full list again.
						dt = dtBS_OthRes.NewRow();
						dt["AssesseeNo"] = intAssesseeNo;
						dt["AY"] = strAY;
						// The Description column gets the ITRDetailsTag field, not anything from
						// the reserve entry. Nature and Amount go into Col1 and Col2.
						dt["Description"] = ITRDetailsTag;
						dt["Col1"] = OtherReserve.Nature;
						dt["Col2"] = OtherReserve.Amount;
						dt["ITRType"] = "ITR-7";
						dtBS_OthRes.Rows.Add(dt);
					}
                }
            }
            // These totals come from the return as given. They are not recomputed from the reserve
            // rows just added.
            sprBalanceSheet_Sheet1.Cells[7, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve);
            sprBalanceSheet_Sheet1.Cells[8, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund);
            // Rows 10 to 14 hold borrowings, advances and total sources, in the order of the
            // SourcesOfFund fields.
            sprBalanceSheet_Sheet1.Cells[10, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan);
            sprBalanceSheet_Sheet1.Cells[11, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan);
            sprBalanceSheet_Sheet1.Cells[12, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund);
            sprBalanceSheet_Sheet1.Cells[13, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.Advances);
            sprBalanceSheet_Sheet1.Cells[14, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.SourcesOfFund.TotSourceFund);
            // The application side starts at row 17. Fixed-asset figures fill rows 17 to 19 and
            // investments fill row 20.
            sprBalanceSheet_Sheet1.Cells[17, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock);
            sprBalanceSheet_Sheet1.Cells[18, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation);
            sprBalanceSheet_Sheet1.Cells[19, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock);
            sprBalanceSheet_Sheet1.Cells[20, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.Investements);
            // Current assets fill rows 23 and 24, then rows 26 to 31. Row 25 is skipped, and the
            // cash breakdown goes to rows 26 to 29.
            sprBalanceSheet_Sheet1.Cells[23, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory);
            sprBalanceSheet_Sheet1.Cells[24, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor);
            sprBalanceSheet_Sheet1.Cells[26, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks);
            sprBalanceSheet_Sheet1.Cells[27, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand);
            sprBalanceSheet_Sheet1.Cells[28, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others);
            sprBalanceSheet_Sheet1.Cells[29, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents);
            sprBalanceSheet_Sheet1.Cells[30, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets);
            sprBalanceSheet_Sheet1.Cells[31, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets);
            sprBalanceSheet_Sheet1.Cells[32, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances);
            sprBalanceSheet_Sheet1.Cells[33, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total);
            // Current liabilities and provisions fill rows 36 to 40, and net current assets goes
            // to row 41. Rows 34 and 35 are not touched.
            sprBalanceSheet_Sheet1.Cells[36, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor);
            sprBalanceSheet_Sheet1.Cells[37, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable);
            sprBalanceSheet_Sheet1.Cells[38, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions);
            sprBalanceSheet_Sheet1.Cells[39, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions);
            sprBalanceSheet_Sheet1.Cells[40, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions);
            sprBalanceSheet_Sheet1.Cells[41, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets);
            // Total application goes to row 43. Rows 44 and 45 take the two OutOf5InvModes
            // amounts.
            sprBalanceSheet_Sheet1.Cells[43, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds);
            sprBalanceSheet_Sheet1.Cells[44, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5);
            sprBalanceSheet_Sheet1.Cells[45, 6].Value = RuntimeHelpers.GetObjectValue(ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5);
        }

        /// <summary>
        /// Fills sprCurrYearSetoff with fixed rows, one per ScheduleCYLA section. i is set to a
        /// literal before each block, so a skipped section never moves the rows below it. i ends at
        /// 18 either way. Each section object is checked for null, but IncCYLA inside it is not. A
        /// section present with a null IncCYLA raises NullReferenceException. Cells of absent
        /// sections keep their previous values and are not cleared.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR7_25MainJson.ITR7Json ITR7)
        {
            i = 0;
            // An `is { }` pattern is a plain non-null test on TotalCurYr.
            if ((ITR7.ScheduleCYLA.TotalCurYr is { }))
            {
                // Row 0 holds the current-year loss totals in columns 2 to 4. Columns 1 and 5 of
                // this row are not written.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse;
            }

            i = 1;
            if ((ITR7.ScheduleCYLA.HP is { }))
            {
                // Column 1 takes the head's income and column 5 the income after set-off. Columns
                // 2 to 4 take the house-property, business and other-source losses set off against
                // it. This row does not write column 2.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 2;
            if ((ITR7.ScheduleCYLA.BusProfExclSpecProf is { }))
            {
                // This row and rows 3 and 4 do not write column 3, so any earlier value there
                // stays.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 3;
            if ((ITR7.ScheduleCYLA.SpeculationIncome is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 4;
            if ((ITR7.ScheduleCYLA.SpecifiedBusIncome is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 5;
            if ((ITR7.ScheduleCYLA.STCG15Per is { }))
            {
                // Rows 5 to 11 write all five columns, from 1 to 5.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 6;
            if ((ITR7.ScheduleCYLA.STCG30Per is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 7;
            if ((ITR7.ScheduleCYLA.STCGAppRate is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 8;
            if ((ITR7.ScheduleCYLA.STCGDTAARate is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 9;
            if ((ITR7.ScheduleCYLA.LTCG10Per is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 10;
            if ((ITR7.ScheduleCYLA.LTCG20Per is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 11;
            if ((ITR7.ScheduleCYLA.LTCGDTAARate is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 12;
            if ((ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery is { }))
            {
                // Row 12 does not write column 4. Row 13 below writes all five columns.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 13;
            if ((ITR7.ScheduleCYLA.ProfitFrmRaceHorse is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 14;
            if ((ITR7.ScheduleCYLA.IncOSDTAA is { }))
            {
                // Row 14 writes only columns 1, 3 and 5.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 15;
            if ((ITR7.ScheduleCYLA.STCG20Per is { }))
            {
                // Rows 15 and 16 come after row 14 in the grid, not next to the other STCG and
                // LTCG rows. Moving them means changing both the literal i and the grid layout.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 16;
            if ((ITR7.ScheduleCYLA.LTCG12_5Per is { }))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 17;
            if ((ITR7.ScheduleCYLA.TotalLossSetOff is { }))
            {
                // Row 17 takes the total of each loss set off, in columns 2 to 4, in the same
                // column order as row 0.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff;
            }

            i = 18;
            if ((ITR7.ScheduleCYLA.LossRemAftSetOff is { }))
            {
                // Row 18 takes each loss still left after set-off, in columns 2 to 4.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff;
            }
        }
    }
}
