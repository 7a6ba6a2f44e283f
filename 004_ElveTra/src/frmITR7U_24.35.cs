/*
 * Builds three sections of an ITR7 return object from grids and text boxes on this form: the Part
 * A balance sheet, Schedule R and Schedule VDA. Each method takes the return by reference and
 * replaces its section with a new object graph, so calling it again drops whatever that section
 * held before. Amounts are parsed with Conversion.Val, rounded with Math.Round and stored as
 * Int64, so blank or non-numeric cells become 0. Totals are copied from the grid cells and text
 * boxes as shown, not worked out from the line items.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Maps each balance-sheet field to a fixed row of column 6 in sprBalanceSheet_Sheet1, so
        /// inserting, removing or reordering grid rows shifts values into the wrong fields. Rows
        /// that are not read here, such as 9, 15, 16, 21 and 22, never reach the JSON. The reserve
        /// list comes from the dtBS_OthRes table, and the loop counter is the form-level field i.
        /// </summary>
        private void GeneratePatA_BS(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            ITR7.PARTA_BS = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson();
            ITR7.PARTA_BS.SourcesOfFund = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson();
            // Conversion.Val reads the leading number of the cell's text and stops at the first
            // character it cannot use, so "1,200" yields 1. Math.Round uses banker's rounding, so
            // 1234.5 becomes 1234 and 1235.5 becomes 1236 before the Int64 conversion.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[2, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[3, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[4, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[5, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[6, 6].Value)));
            // The single bar evaluates both operands. The list is built when the total cell is
            // non-zero or the table has rows. If both are empty, OtherReserve is never assigned.
            // If the total is non-zero but the table is empty, an empty list is sent.
            if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value) != 0 | dtBS_OthRes.Rows.Count > 0)
            {
                ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>();
                // With zero rows this is -1, so the loop body never runs. The checked context
                // makes an overflow throw instead of wrapping.
                var loopTo = checked(dtBS_OthRes.Rows.Count - 1);
                // i is a field shared with the rest of the form, not a local, so this loop leaves
                // it at the row count when it ends.
                i = 0;
                while (i <= loopTo)
                {
                    var dd = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson();
                    // A DBNull cell turns into an empty string here, so a reserve with no nature
                    // is still added.
                    dd.Nature = dtBS_OthRes.Rows[i]["Col1"].ToString();
                    // The amount takes the same Val, round and Int64 path as the grid cells. An
                    // empty or DBNull Col2 gives 0.
                    dd.Amount = Convert.ToInt64(Math.Round(Conversion.Val(dtBS_OthRes.Rows[i]["Col2"].ToString())));
                    ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.Add(dd);
                    i = checked(i + 1);
                }
            }
            // The total is taken from row 7 of the grid rather than summed from the dtBS_OthRes
            // rows, so the list and this figure can differ if the grid and table disagree.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[8, 6].Value)));
            // Borrowings come from rows 10 to 12. Row 12 is the grid's own total and is not
            // recomputed from rows 10 and 11.
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.LongTermBorrowingsJson();
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[10, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[11, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[12, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.Advances = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[13, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.TotSourceFund = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[14, 6].Value)));
            // Application of funds starts at row 17. Every intermediate object must be created
            // before its fields are set, or the assignments throw NullReferenceException.
            ITR7.PARTA_BS.ApplicationOfFunds = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.FixedAssetJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[17, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[18, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[19, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.Investements = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[20, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[23, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[24, 6].Value)));
            // Cash and cash equivalents sit one level deeper than the other current assets. Rows
            // 26 to 29 fill it, and row 29 is the grid's subtotal.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson.CashNCashEquivalentsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[26, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[28, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[29, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[30, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[31, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[32, 6].Value)));
            // Rows 31, 33, 38, 40 and 41 are totals or net figures read straight from the grid, so
            // any arithmetic behind them has to happen in the grid before export.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson.CurrLiabilityJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[36, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[37, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[38, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[39, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[40, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[41, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.AccBalAnyOthRes = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[42, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[43, 6].Value)));
            // The last two fields come from rows 44 and 45, which are the final rows this method
            // reads.
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[44, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5 = Convert.ToInt64(Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[45, 6].Value)));
        }

        /// <summary>
        /// Reads six fixed rows of SprScheduleR_Sheet1. In each row, columns 1 to 3 fill
        /// CorpOutOf80G2b, OthCorpReceived and CorpOthThan, and column 0 is never read. Row 0 is
        /// the Schedule J closing balance, rows 1 to 4 are the reasons-of-difference entries and
        /// row 5 is the balance-sheet closing balance.
        /// </summary>
        private void GenerateSchedule_R(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            // Replaces the whole Schedule R object, so every part below is rebuilt on each call,
            // even when all cells are empty and every amount comes out 0.
            ITR7.ITRScheduleR = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson();
            ITR7.ITRScheduleR.ClosngBalSchJ = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmntJson();
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value)));

          
                // All reason entries, including the total in row 1, use the same element type, and
                // the total is copied from the grid rather than added up from rows 2 to 4.
                ITR7.ITRScheduleR.ReasonsOfDiff = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReasonsOfDiffJson();
                ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
                ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
                ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 1].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 2].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 3].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
                ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 1].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 2].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 3].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
                ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 1].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 2].Value)));
                ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 3].Value)));

                // The balance-sheet closing row uses a third element type with the same three
                // fields.
                ITR7.ITRScheduleR.ClosngBalBalSheet = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt3Json();
                ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 1].Value)));
                ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 2].Value)));
                ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan = Convert.ToInt64(Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 3].Value)));
            
        }


        /// <summary>
        /// Exports Schedule VDA only when the grid has non-empty rows. When it has none,
        /// ScheduleVDA is left unchanged on the return object. Each row from 0 to NonEmptyRowCount
        /// minus 1 becomes one detail entry.
        /// </summary>
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR7U_24MainJson.ITR7Json ITR7)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                // The schedule and its list are created only inside this branch, so an empty grid
                // never yields an empty schedule.
                ITR7.ScheduleVDA = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleVDAJson();
                ITR7.ScheduleVDA.ScheduleVDADtls = new List<BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // Convert.ToInt16 throws OverflowException if the count minus one exceeds 32767,
                // and a count of 1 gives 0, so exactly one row is read.
                var loopTo = Convert.ToInt16(sprVDA_Sheet1.NonEmptyRowCount - 1);
                for (short I = 0, loopTo1 = loopTo; I <= loopTo1; I++)
                {
                    var Vda = new BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Conversions.ToDate parses the cell text and throws if the text is not a
                    // date, which ends the export. Both dates are written as year, month and day,
                    // such as 2023-04-01.
                    Vda.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    Vda.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[I, 1].Text).ToString("yyyy-MM-dd");
                    // The head must match one of the two display strings exactly. Any other text,
                    // including an empty cell, leaves HeadUndIncTaxed unset for that row.
                    if (sprVDA_Sheet1.Cells[I, 2].Text == "BI:Business Income")
                    {
                        Vda.HeadUndIncTaxed = "BI";
                    }
                    else if (sprVDA_Sheet1.Cells[I, 2].Text == "CG:Capital Gain")
                    {
                        Vda.HeadUndIncTaxed = "CG";
                    }

                    // Columns 3 to 5 use the cell Value, not the Text used above, and go through
                    // the same Val, round and Int64 path, so a blank cell gives 0.
                    Vda.AcquisitionCost = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 3].Value)));
                    Vda.ConsidReceived = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 4].Value)));
                    Vda.IncomeFromVDA = Convert.ToInt64(Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[I, 5].Value)));
                    ITR7.ScheduleVDA.ScheduleVDADtls.Add(Vda);
                }

                // Both totals are read from text boxes, not summed from the detail rows, so they
                // only match the grid if those boxes were filled from it.
                ITR7.ScheduleVDA.TotIncBusiness = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR7.ScheduleVDA.TotIncCapGain = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }
}
