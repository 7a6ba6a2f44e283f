/*
 * Copies an already parsed ITR-7 return object into this form's grids and one DataTable. The three
 * methods each fill a separate target: the special-rate tax grid, column 6 of the balance sheet
 * grid plus the other-reserve table, and fixed rows of the current-year set-off grid.
 * ImportScheduleSI and ImportScheduleCYLA use the class field i as their row cursor and set it
 * themselves on entry, so they can run in either order. None of the methods shown clears earlier
 * grid contents or table rows before writing.
 */
#region

using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Syncfusion.DocIO.DLS;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR7_24MainJson;
using static BriteRex.API21.ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson;

using static ElveTra.TPITRMod1;


#endregion

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {

        /// <summary>
        /// Writes one grid row per special-rate item, starting at row 0, then copies the two
        /// totals. Whether or not the schedule exists, it ends by calling the grid's change
        /// handler.
        /// </summary>
        private void ImportScheduleSI(ref ITR7Json ITR7)
        {
            // i is a class field rather than a local, so it must be reset here. Otherwise rows
            // would continue from wherever an earlier caller left it.
            i = 0;
            // A missing schedule or missing item list skips the loop and the totals, but the
            // change handler call below still runs.
            if (ITR7.ScheduleSI is object && ITR7.ScheduleSI.SplCodeRateTax is object)
            {
                foreach (var itm in ITR7.ScheduleSI.SplCodeRateTax)
                {
                    // This grows the grid while the item count is at least RowCount - 1, which can
                    // add more rows than there are items. Example with 5 items on a 4-row grid:
                    // RowCount goes 4→5 (5≥3), 5→6 (5≥4), 6→7 (5≥5), and then stops (5≥6 is
                    // false). The grid ends with 7 rows for 5 items.
                    if (ITR7.ScheduleSI.SplCodeRateTax.Count >= sprIncChargebleIT3_Sheet1.RowCount - 1)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    // This second check guarantees that row i exists before any cell is written,
                    // in case the first condition did not add a row.
                    if (i >= sprIncChargebleIT3_Sheet1.RowCount)
                        sprIncChargebleIT3_Sheet1.RowCount += 1;
                    // Value stores the object as is, while the Text columns below hold string
                    // forms.
                    sprIncChargebleIT3_Sheet1.Cells[i, 0].Value = itm.SecCode;
                    // Conversion.Val reads the leading numeric part of the rate and gives 0 when
                    // there is none. The result is divided by 100 and stored as text, so a rate of
                    // "30" appears as "0.3".
                    sprIncChargebleIT3_Sheet1.Cells[i, 1].Text = Conversions.ToString(Conversion.Val(itm.SplRatePercent) / 100d);
                    sprIncChargebleIT3_Sheet1.Cells[i, 2].Text = Conversions.ToString(itm.SplRateInc);
                    sprIncChargebleIT3_Sheet1.Cells[i, 3].Text = Conversions.ToString(itm.SplRateIncTax);
                    sprIncChargebleIT3_Sheet1.Cells[i, 4].Value = itm.SplTaxIncome;
                    i += 1;
                }
                // These totals are taken straight from the JSON and are not recomputed from the
                // rows written above.
                txtSchdSITotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateInc);
                txtSITAXTotal.Text = Conversions.ToString(ITR7.ScheduleSI.TotSplRateIncTax);
            }
            // This invokes the change handler directly, with a dummy sender and a change at row 0,
            // column 0. Any work the handler does then runs after every import, including when no
            // items were written.
            sprIncChargebleIT3_Change(RuntimeHelpers.GetObjectValue(new object()), new ChangeEventArgs(new SpreadView(sprIncChargebleIT3), 0, 0));
        }
        /// <summary>
        /// Writes balance sheet figures into fixed row positions of column 6, and adds one table
        /// row per other reserve. Only OtherReserve is checked for null. PARTA_BS, SourcesOfFund,
        /// OwnFund, LongTermBorrowings, ApplicationOfFunds and the nested current-asset and
        /// liability objects must all be non-null, or a NullReferenceException is thrown partway
        /// through the writes.
        /// </summary>
        private void ImportPatA_BS(ref ITR7Json ITR7)
        {
            // Rows 2–8 hold the own-fund figures. Rows 9, 15, 16, 21, 22, 25, 34, 35 and 42 are
            // not written by this method.
            sprBalanceSheet_Sheet1.Cells[2, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G;
            sprBalanceSheet_Sheet1.Cells[3, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus;
            sprBalanceSheet_Sheet1.Cells[4, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc;
            sprBalanceSheet_Sheet1.Cells[5, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11;
            sprBalanceSheet_Sheet1.Cells[6, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc;
            // If OtherReserve is null, no table rows are added, but the reserve total at row 7 is
            // still written.
            if (ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve is object)
            {
                foreach (OtherReserveAmountJson listItem in ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve)
                {
                    // Each reserve becomes a new row added to dtBS_OthRes. Rows already in the
                    // table stay, so importing twice without clearing it duplicates the reserves.
                    DataRow dr = dtBS_OthRes.NewRow();
                    // The assessee number, assessment year and details tag come from form state,
                    // not from the JSON. They must be set before this method runs.
                    dr["AssesseeNo"] = intAssesseeNo;
                    dr["AY"] = strAY;
                    dr["Description"] = ITRDetailsTag;
                    // Col1 and Col2 carry the reserve's nature and amount. The ITRType value of
                    // "ITR-7" marks which return these rows belong to.
                    dr["Col1"] = listItem.Nature;
                    dr["Col2"] = listItem.Amount;
                    dr["ITRType"] = "ITR-7";
                    dtBS_OthRes.Rows.Add(dr);
                }
            }
            // The reserve total and total fund come from the JSON, not from summing the reserve
            // rows.
            sprBalanceSheet_Sheet1.Cells[7, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve;
            sprBalanceSheet_Sheet1.Cells[8, 6].Value = ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund;
            // Rows 10–14 take borrowings, advances and total sources of funds.
            sprBalanceSheet_Sheet1.Cells[10, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan;
            sprBalanceSheet_Sheet1.Cells[11, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan;
            sprBalanceSheet_Sheet1.Cells[12, 6].Value = ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund;
            sprBalanceSheet_Sheet1.Cells[13, 6].Value = ITR7.PARTA_BS.SourcesOfFund.Advances;
            sprBalanceSheet_Sheet1.Cells[14, 6].Value = ITR7.PARTA_BS.SourcesOfFund.TotSourceFund;
            // Rows 17–20 take the fixed asset blocks and investments. Rows 23–33 take current
            // assets, with cash-equivalent detail in rows 26–29.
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
            // Rows 36–41 take current liabilities, provisions and net current assets.
            sprBalanceSheet_Sheet1.Cells[36, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor;
            sprBalanceSheet_Sheet1.Cells[37, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable;
            sprBalanceSheet_Sheet1.Cells[38, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions;
            sprBalanceSheet_Sheet1.Cells[39, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions;
            sprBalanceSheet_Sheet1.Cells[40, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions;
            sprBalanceSheet_Sheet1.Cells[41, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets;
            // Rows 43–45 end the sheet with total application of funds and the two amounts read
            // from OutOf5InvModes fields.
            sprBalanceSheet_Sheet1.Cells[43, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds;
            sprBalanceSheet_Sheet1.Cells[44, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5;
            sprBalanceSheet_Sheet1.Cells[45, 6].Value = ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5;

        }
        /// <summary>
        /// Maps each income head of the set-off schedule to a fixed grid row, from row 0 to row 16.
        /// Column 1 is the head's current-year income, columns 2–4 are the three set-off amounts,
        /// and column 5 is the income after set-off. ScheduleCYLA itself is not checked for null,
        /// and inside each guarded head, IncCYLA is read without a check.
        /// </summary>
        private void ImportScheduleCYLA(ref ITR7Json ITR7)
        {
            // Row 0 holds the current-year loss totals in columns 2–4 and leaves columns 1 and 5
            // untouched.
            i = 0;
            if (ITR7.ScheduleCYLA.TotalCurYr is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalCurYr.TotHPlossCurYr;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalCurYr.TotBusLoss;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalCurYr.TotOthSrcLossNoRaceHorse;
            }

            // Each head below is written only when present in the JSON. An absent head leaves
            // whatever its row already held.
            i = 1;
            if (ITR7.ScheduleCYLA.HP is object)
            {

                // The house-property row does not write column 2.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.HP.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.HP.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.HP.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 2;

            if (ITR7.ScheduleCYLA.BusProfExclSpecProf is object)
            {
                // The business row does not write column 3. The speculation and specified-business
                // rows below leave column 3 unwritten as well.
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.BusProfExclSpecProf.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 3;

            if (ITR7.ScheduleCYLA.SpeculationIncome is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpeculationIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 4;

            if (ITR7.ScheduleCYLA.SpecifiedBusIncome is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.SpecifiedBusIncome.IncCYLA.IncOfCurYrAfterSetOff;
            }

            // Rows 5–8 take the short-term capital gain heads. These write all five columns, 1–5.
            i = 5;
            if (ITR7.ScheduleCYLA.STCG15Per is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG15Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 6;
            if (ITR7.ScheduleCYLA.STCG30Per is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCG30Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 7;
            if (ITR7.ScheduleCYLA.STCGAppRate is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGAppRate.IncCYLA.IncOfCurYrAfterSetOff;
            }


            i = 8;
            if (ITR7.ScheduleCYLA.STCGDTAARate is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.STCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }


            // Rows 9–11 take the long-term capital gain heads, also writing columns 1–5.
            i = 9;
            if (ITR7.ScheduleCYLA.LTCG10Per is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG10Per.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 10;
            if (ITR7.ScheduleCYLA.LTCG20Per is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCG20Per.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 11;
            if (ITR7.ScheduleCYLA.LTCGDTAARate is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.LTCGDTAARate.IncCYLA.IncOfCurYrAfterSetOff;
            }
            i = 12;
            // The other-sources row does not write column 4.
            if (ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.OthSrcExclRaceHorseLottery.IncCYLA.IncOfCurYrAfterSetOff;
            }

            i = 13;
            // The race-horse row writes every column, 1–5.
            if (ITR7.ScheduleCYLA.ProfitFrmRaceHorse is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 1].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrUnderThatHead;
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.HPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.BusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.OthSrcLossNoRaceHorseSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 5].Value = ITR7.ScheduleCYLA.ProfitFrmRaceHorse.IncCYLA.IncOfCurYrAfterSetOff;
            }

            // i is overwritten at once, so row 14 is not written by this method.
            i = 14;
            i = 15;
            // Row 15 receives the total of each loss type set off, in columns 2–4.
            if (ITR7.ScheduleCYLA.TotalLossSetOff is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotHPlossCurYrSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotBusLossSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.TotalLossSetOff.TotOthSrcLossNoRaceHorseSetoff;
            }

            i = 16;
            // Row 16 receives the loss left after set-off, in the same three columns.
            if (ITR7.ScheduleCYLA.LossRemAftSetOff is object)
            {
                sprCurrYearSetoff_Sheet1.Cells[i, 2].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalHPlossCurYrAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 3].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalBusLossAftSetoff;
                sprCurrYearSetoff_Sheet1.Cells[i, 4].Value = ITR7.ScheduleCYLA.LossRemAftSetOff.BalOthSrcLossNoRaceHorseAftSetoff;
            }
        }

    }
}
