/*
 * Copies an ITR-7 return, already parsed into an ITR7Json object, onto this form's grids, text
 * boxes and the other-reserves table. ImportPatA_BS writes balance-sheet figures into column 6 of
 * fixed rows of the balance-sheet sheet and appends one dtBS_OthRes row per other-reserve entry.
 * ImportScheduleSI fills the special-rate sheet one row per entry, growing it as needed, copies
 * the two schedule totals into text boxes, then runs the sheet's change handler.
 * ImportScheduleCYLA writes the current-year set-off figures into fixed rows 0 to 18 of the
 * set-off sheet, skipping any section that is null. The import methods share the form-level
 * counter i, so each one sets it before writing rows.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR7U_25MainJson;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR7U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Spread that ImportScheduleSI fills; its sheet is passed, wrapped in a SpreadView, to the
        /// change handler once the import finishes.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 { get; set; }

        /// <summary>
        /// Sheet of sprIncChargebleIT3 holding one row per special-rate entry: section code, rate,
        /// income, tax on it and taxable income in columns 0 to 4.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }

        /// <summary>
        /// Receives TotSplRateIncTax from Schedule SI; it is set only when the schedule and its
        /// entry list are both present.
        /// </summary>
        internal virtual TextBox txtSITAXTotal { get; set; }

        /// <summary>
        /// Receives TotSplRateInc from Schedule SI under the same condition as txtSITAXTotal.
        /// </summary>
        internal virtual TextBox txtSchdSITotal { get; set; }

        /// <summary>
        /// Only OtherReserve is null-checked here; PARTA_BS, SourcesOfFund, OwnFund, the long-term
        /// borrowings, the fixed-asset block and every current-asset and liability section are read
        /// directly. They must all be present or the read throws before the remaining cells are
        /// written. Figures are copied as given and none are recomputed, so a total such as
        /// TotalFund (row 8) is not checked against the rows above it.
        /// </summary>
        private void ImportPatA_BS(ref ITR7Json ITR7)
        {
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G;
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus;
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc;
            sprBalanceSheet_Sheet1.Cells[5, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11;
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc;
            DataRow dRow;
            // Rows are only appended to dtBS_OthRes and nothing here clears the table, so
            // importing the same return twice leaves two copies of each reserve.
            if (!Information.IsNothing(ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve))
            {
                foreach (ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson Itr7OtherReserveItem in ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve)
                {
                    dRow = dtBS_OthRes.NewRow();
                    // Each reserve row is stamped with the current assessee number, the assessment
                    // year, the ITRDetailsTag text and the literal form type. These fields tie the
                    // row to this import; the reserve itself goes into Col1 (nature) and Col2
                    // (amount).
                    dRow["AssesseeNo"] = intAssesseeNo;
                    dRow["AY"] = strAY;
                    dRow["Description"] = ITRDetailsTag;
                    dRow["Col1"] = Itr7OtherReserveItem.Nature;
                    dRow["Col2"] = Itr7OtherReserveItem.Amount;
                    dRow["ITRType"] = "ITR-7";
                    dtBS_OthRes.Rows.Add(dRow);
                }
            }
            // The total of other reserves is taken from the JSON, not summed from the rows added
            // above. Row 9 is left untouched, and borrowings resume at row 10.
            sprBalanceSheet_Sheet1.Cells[7, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve;
            sprBalanceSheet_Sheet1.Cells[8, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund;
            sprBalanceSheet_Sheet1.Cells[10, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan;
            sprBalanceSheet_Sheet1.Cells[11, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan;
            sprBalanceSheet_Sheet1.Cells[12, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund;
            sprBalanceSheet_Sheet1.Cells[13, 6].Value = ITR7.PARTA_BS.SourcesOfFund.Advances;
            sprBalanceSheet_Sheet1.Cells[14, 6].Value = ITR7.PARTA_BS.SourcesOfFund.TotSourceFund;
            // The application-of-funds side starts at row 17. Rows 15, 16, 21, 22, 25, 34, 35 and
            // 42 are never written by this method.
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
            sprBalanceSheet_Sheet1.Cells[36, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor;
            sprBalanceSheet_Sheet1.Cells[37, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable;
            sprBalanceSheet_Sheet1.Cells[38, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions;
            sprBalanceSheet_Sheet1.Cells[39, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions;
            sprBalanceSheet_Sheet1.Cells[40, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions;
            sprBalanceSheet_Sheet1.Cells[41, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets;
            sprBalanceSheet_Sheet1.Cells[43, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds;
            sprBalanceSheet_Sheet1.Cells[44, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5;
            sprBalanceSheet_Sheet1.Cells[45, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5;
        }

        /// <summary>
        /// Writes each special-rate entry into its own row starting at row 0. Cells in rows beyond
        /// the last entry are not cleared here.
        /// </summary>
        private void ImportScheduleSI(ref ITR7Json ITR7)
        {
            // i is a form-level field, so it must be reset here or the rows would start wherever
            // an earlier import left it.
            i = 0;
            if (!Information.IsNothing(ITR7.ScheduleSI) && !Information.IsNothing(ITR7.ScheduleSI.SplCodeRateTax))
            {
                foreach (ITR7Json.ScheduleSIJson.SplCodeRateTaxJson ITR7scd3 in ITR7.ScheduleSI.SplCodeRateTax)
                {
                    // When the entry count is at least RowCount minus 1, one row is added on this
                    // pass. Example: 3 entries and RowCount 2 give 3 at pass 1, 4 at pass 2 and 5
                    // at pass 3, leaving 5 rows with 3 filled. With RowCount 10 and 3 entries the
                    // test never holds and the sheet keeps 10 rows.
                    if (ITR7.ScheduleSI.SplCodeRateTax.Count >= sprIncChargebleIT3_Sheet1.RowCount - 1)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    // This second check guarantees row i exists before its cells are written, even
                    // if the first test did not grow the sheet.
                    if (i >= sprIncChargebleIT3_Sheet1.RowCount)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = ITR7scd3.SecCode;
                    // Conversion.Val reads the leading number of the rate and the result is
                    // divided by 100, so a rate of 30 is stored as the text "0.3". Input with no
                    // leading number gives 0.
                    sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(ITR7scd3.SplRatePercent) / 100d);
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(ITR7scd3.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(ITR7scd3.SplRateIncTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 4].Value = ITR7scd3.SplTaxIncome;
                    // The checked addition throws OverflowException instead of wrapping if i ever
                    // passes int.MaxValue.
                    i = checked(i + 1);
                }
                // Both totals come from the JSON rather than being added up from the rows just
                // written.
                txtSchdSITotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateInc);
                txtSITAXTotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateIncTax);
            }
            // This runs even when Schedule SI is absent, raising the sheet's change handler as if
            // cell (0,0) had been edited. It gets a fresh object as sender and a SpreadView
            // wrapping sprIncChargebleIT3, so whatever that handler derives from the sheet
            // reflects the imported rows.
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
        }

        /// <summary>
        /// The set-off sheet has a fixed layout. Row 0 holds the current-year losses, rows 1 to 16
        /// one income head each, row 17 the total set off and row 18 the loss remaining. Columns
        /// are 1 for income of the head, 2 to 4 for the three kinds of loss set off against it, and
        /// 5 for income after set-off. ScheduleCYLA itself is not null-checked, so it must be
        /// present.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR7Json ITR7)
        {
            i = 0;
            // Only columns 2 to 4 are written in row 0, one per loss type; a null TotalCurYr
            // leaves the row as it was.
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.TotalCurYr))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse;
            }
            // i is set to a fixed row before each section rather than incremented. A null section
            // leaves its row unchanged, and the rows after it still land in their own places.
            i = 1;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.HP))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead;
                // This row writes no column 2 value; only the business and other-source losses, in
                // columns 3 and 4, are set against house-property income.
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 2;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.BusProfExclSpecProf))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead;
                // The business and speculation rows write columns 2 and 4 but not column 3.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 3;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.SpeculationIncome))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 4;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.SpecifiedBusIncome))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 5;
            // Capital-gain rows, from here through row 11 and again in rows 15 and 16, fill all
            // five columns 1 to 5.
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.STCG15Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 6;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.STCG30Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 7;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.STCGAppRate))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 8;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.STCGDTAARate))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 9;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.LTCG10Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 10;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.LTCG20Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 11;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.LTCGDTAARate))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 12;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery))
            {
                // This row writes columns 2 and 3 but not column 4.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 13;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.ProfitFrmRaceHorse))
            {
                // Row 13 fills all five columns, including the other-source loss in column 4.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 14;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.IncOSDTAA))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 15;
            // Rows 15 and 16 come after row 14 in the sheet, even though they are capital-gain
            // heads like rows 5 to 11.
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.STCG20Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 16;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.LTCG12_5Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 17;
            // The two summary rows use only columns 2 to 4, matching the three loss types in row
            // 0. Row 17 holds the amounts set off and row 18 the balances left after set-off.
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.TotalLossSetOff))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff;
            }
            i = 18;
            if (!Information.IsNothing((object)ITR7.ScheduleCYLA.LossRemAftSetOff))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff;
            }
        }
    }
}
