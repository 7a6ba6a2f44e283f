/*
 * Copies three branches of a deserialized ITR-7 JSON object into this form's grids, text boxes and
 * a shared data table: the special-rate income schedule, the Part A balance sheet, and the
 * current-year loss set-off schedule. Each Import method takes the root object by ref, reads one
 * branch and writes it into fixed cells. ImportScheduleSI and ImportScheduleCYLA use the
 * form-level counter i as a row index and reset it before use. ImportPatA_BS also appends rows to
 * the shared table dtBS_OthRes. Cells these methods do not write keep whatever values they held
 * before the import.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;
using static ElveTra.TPITRMod1;

namespace ElveTra
{
    public partial class frmITR7_26 : Form
    {
        /// <summary>
        /// Grid for the special-rate income rows. ImportScheduleSI fills columns 0 to 4 with
        /// section code, rate, income, tax and taxable income.
        /// </summary>
        internal virtual FarPoint.Win.Spread.FpSpread sprIncChargebleIT3 { get; set; }
        /// <summary>
        /// Sheet of sprIncChargebleIT3. ImportScheduleSI writes to it and may grow its RowCount.
        /// </summary>
        internal virtual FarPoint.Win.Spread.SheetView sprIncChargebleIT3_Sheet1 { get; set; }
        /// <summary>
        /// Receives ScheduleSI.TotSplRateIncTax exactly as it appears in the JSON.
        /// </summary>
        internal virtual TextBox txtSITAXTotal { get; set; }
        /// <summary>
        /// Receives ScheduleSI.TotSplRateInc exactly as it appears in the JSON.
        /// </summary>
        internal virtual TextBox txtSchdSITotal { get; set; }

        /// <summary>
        /// Writes one grid row per SplCodeRateTax entry, starting at row 0, then fills the two
        /// total boxes. If ScheduleSI or its list is null, the grid and totals are left unchanged,
        /// but the change handler at the end still runs.
        /// </summary>
        private void ImportScheduleSI(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            // i is a form-level field that other import methods also use. It is reset here so the
            // first entry lands on row 0.
            i = 0;
            if (!Information.IsNothing(ITR7.ScheduleSI) && !Information.IsNothing(ITR7.ScheduleSI.SplCodeRateTax))
            {
                foreach (var RecordSI in ITR7.ScheduleSI.SplCodeRateTax)
                {
                    // This check is repeated on every iteration, so the sheet can grow by one row
                    // each pass. Example: with RowCount 3 and Count 5, the passes raise RowCount
                    // to 4, 5, 6 and 7. On the fifth pass 5 >= 6 is false, so the sheet ends with
                    // 7 rows, two more than the entry count.
                    if (ITR7.ScheduleSI.SplCodeRateTax.Count >= sprIncChargebleIT3_Sheet1.RowCount - 1)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    // This guard makes sure row i exists before it is written, even on a pass
                    // where the Count check above did not add a row. Example: RowCount 0 and Count
                    // 2 give RowCount 1 and then 2, so rows 0 and 1 exist when they are written.
                    if (i >= sprIncChargebleIT3_Sheet1.RowCount)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;

                    // Columns 0 and 4 take the raw JSON values through Value. Columns 1 to 3 are
                    // converted to strings and assigned through Text.
                    sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = RecordSI.SecCode;
                    // Val reads the leading numeric part of the text, or returns 0 if there is
                    // none, and the result is divided by 100. For example "30" becomes the text
                    // "0.3".
                    sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(RecordSI.SplRatePercent) / 100);
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(RecordSI.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(RecordSI.SplRateIncTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 4].Value = RecordSI.SplTaxIncome;
                    i += 1;
                }
                // The totals are copied from the JSON. They are not summed from the rows written
                // above.
                txtSchdSITotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateInc);
                txtSITAXTotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateIncTax);
            }
            // The grid's change handler is called directly, with a new object as sender and change
            // arguments for row 0, column 0 of a new SpreadView over this grid. This happens even
            // when no SI data was imported.
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new FarPoint.Win.Spread.ChangeEventArgs(new FarPoint.Win.Spread.SpreadView(sprIncChargebleIT3), 0, 0));
        }

        /// <summary>
        /// Writes balance-sheet amounts into column 6 of sprBalanceSheet_Sheet1 at fixed row
        /// indexes. Other-reserve entries go into dtBS_OthRes. Apart from OtherReserve, none of the
        /// objects reached here are null-checked, so PARTA_BS and every nested object it reads must
        /// be present, or a NullReferenceException is thrown.
        /// </summary>
        private void ImportPatA_BS(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            // Rows 2 to 8 take the own-fund amounts. Rows 9, 15, 16, 21, 22, 25, 34, 35 and 42 are
            // never written by this method.
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G;
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus;
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc;
            sprBalanceSheet_Sheet1.Cells[5, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11;
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc;

            // A single variable is reused for each new table row.
            DataRow dr;
            // When OtherReserve is null, no table rows are added, but TotalOtherReserve is still
            // written below.
            if (!Information.IsNothing(ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve))
            {
                foreach (var Record in ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve)
                {
                    // Each reserve entry adds a new row to the form-level table. Existing rows are
                    // not removed, so running the import twice adds the entries again.
                    dr = dtBS_OthRes.NewRow();
                    // The key columns come from the form-level fields intAssesseeNo, strAY and
                    // ITRDetailsTag. The literal "ITR-7" marks which return type the row belongs
                    // to.
                    dr["AssesseeNo"] = intAssesseeNo;
                    dr["AY"] = strAY;
                    dr["Description"] = ITRDetailsTag;
                    dr["Col1"] = Record.Nature;
                    dr["Col2"] = Record.Amount;
                    dr["ITRType"] = "ITR-7";
                    dtBS_OthRes.Rows.Add(dr);
                }
            }
            // The total is taken from the JSON. It is not computed from the OtherReserve entries
            // added above.
            sprBalanceSheet_Sheet1.Cells[7, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve;
            sprBalanceSheet_Sheet1.Cells[8, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund;

            // Rows 10 to 12 hold the two loan amounts and their total.
            sprBalanceSheet_Sheet1.Cells[10, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan;
            sprBalanceSheet_Sheet1.Cells[11, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan;
            sprBalanceSheet_Sheet1.Cells[12, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund;

            // Rows 13 and 14 hold advances and the total sources of funds.
            sprBalanceSheet_Sheet1.Cells[13, 6].Value = ITR7.PARTA_BS.SourcesOfFund.Advances;
            sprBalanceSheet_Sheet1.Cells[14, 6].Value = ITR7.PARTA_BS.SourcesOfFund.TotSourceFund;

            // Application of funds starts at row 17, with gross block, depreciation and net block.
            sprBalanceSheet_Sheet1.Cells[17, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock;
            sprBalanceSheet_Sheet1.Cells[18, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation;
            sprBalanceSheet_Sheet1.Cells[19, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock;

            sprBalanceSheet_Sheet1.Cells[20, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.Investements;

            // Current assets fill rows 23 to 31. Row 25 is skipped between sundry debtors and the
            // cash lines.
            sprBalanceSheet_Sheet1.Cells[23, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory;
            sprBalanceSheet_Sheet1.Cells[24, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor;
            sprBalanceSheet_Sheet1.Cells[26, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks;
            sprBalanceSheet_Sheet1.Cells[27, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand;
            sprBalanceSheet_Sheet1.Cells[28, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others;
            sprBalanceSheet_Sheet1.Cells[29, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents;

            sprBalanceSheet_Sheet1.Cells[30, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets;
            sprBalanceSheet_Sheet1.Cells[31, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets;

            // Rows 32 and 33 hold loans and advances and the current-assets total.
            sprBalanceSheet_Sheet1.Cells[32, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances;
            sprBalanceSheet_Sheet1.Cells[33, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total;

            // Current liabilities and provisions fill rows 36 to 41, ending with net current
            // assets.
            sprBalanceSheet_Sheet1.Cells[36, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor;
            sprBalanceSheet_Sheet1.Cells[37, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable;
            sprBalanceSheet_Sheet1.Cells[38, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions;

            sprBalanceSheet_Sheet1.Cells[39, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions;
            sprBalanceSheet_Sheet1.Cells[40, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions;

            sprBalanceSheet_Sheet1.Cells[41, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets;

            // Total application of funds goes to row 43.
            sprBalanceSheet_Sheet1.Cells[43, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds;

            // The last two rows, 44 and 45, take the two OutOf5InvModes amounts.
            sprBalanceSheet_Sheet1.Cells[44, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5;
            sprBalanceSheet_Sheet1.Cells[45, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5;

        }
        /// <summary>
        /// Fills sprCurrYearSetoff_Sheet1 rows 0 to 15, one fixed row per ScheduleCYLA block. i is
        /// set explicitly before each block, so a null block leaves its row untouched without
        /// shifting later rows. Column 1 holds current-year income under the head, columns 2 to 4
        /// the house-property, business and other-source losses set off, and column 5 the income
        /// after set-off. Only each block object is null-checked. ScheduleCYLA itself and each
        /// nested IncCYLA are read without checks.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR7_26MainJson.ITR7Json ITR7)
        {
            // i is reset and then used only as the row index of each block.
            i = 0;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.TotalCurYr))
            {
                // Row 0 holds total current-year losses in columns 2 to 4. Columns 1 and 5 of this
                // row are not written.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse;
            }
            i = 1;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.HP))
            {
                // The house-property row writes columns 1, 3, 4 and 5 and leaves column 2
                // unwritten.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 2;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.BusProfExclSpecProf))
            {
                // The business row writes columns 1, 2, 4 and 5 and leaves column 3 unwritten.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 3;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.SpeculationIncome))
            {
                // Like the business row, the speculation row leaves column 3 unwritten.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 4;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.SpecifiedBusIncome))
            {
                // The specified-business row also leaves column 3 unwritten.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 5;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.STCG20Per))
            {
                // The capital-gains rows 5 to 10 each write all five columns, 1 to 5.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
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
            if (!Information.IsNothing(ITR7.ScheduleCYLA.LTCG12_5Per))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG12_5Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 10;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.LTCGDTAARate))
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 11;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery))
            {
                // The other-sources row writes columns 1, 2, 3 and 5 and leaves column 4
                // unwritten.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 12;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.ProfitFrmRaceHorse))
            {
                // The race-horse row 12 writes all five columns.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 13;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.IncOSDTAA))
            {
                // Row 13 writes columns 1, 2 and 5 only.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.IncOSDTAA.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 14;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.TotalLossSetOff))
            {
                // Row 14 holds total losses set off, in the same column order as row 0.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff;
            }
            i = 15;
            if (!Information.IsNothing(ITR7.ScheduleCYLA.LossRemAftSetOff))
            {
                // Row 15 holds the loss balances remaining after set-off, again in columns 2 to 4.
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff;
            }
        }

    }
}
