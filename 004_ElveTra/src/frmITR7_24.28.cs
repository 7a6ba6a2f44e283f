/*
 * Copies figures the user entered in the form's grids and text boxes into the ITR7 JSON object
 * model, one method per section: the Part A balance sheet, Schedule R and Schedule VDA. Each
 * method gets the return object by ref, creates every nested section object before setting its
 * fields, and reads each amount with Conversion.Val, Math.Round and a cast to long. As a result,
 * blank or non-numeric cells become 0 and fractions become whole units. Totals are copied from
 * cells or text boxes that already hold them rather than computed here. Each method fills a
 * separate property of the return object, so none depends on another having run first.
 */
using System;
using System.Collections.Generic;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7_24 : Form
    {
        /// <summary>
        /// Fills the balance sheet part from column 6 of the balance sheet grid, plus a table of
        /// named reserve rows. Each section object is created here, so any PARTA_BS contents
        /// already on ITR7 are replaced, not merged.
        /// </summary>
        private void GeneratePatA_BS(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            ITR7.PARTA_BS = new ITR7_24MainJson.ITR7Json.PARTA_BSJson();
            ITR7.PARTA_BS.SourcesOfFund = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson();
            // Val reads only the leading numeric part of text, so "1,250" gives 1 and "abc" gives
            // 0. Math.Round then rounds halves to even, so 2.5 becomes 2 and 3.5 becomes 4, before
            // the cast to long.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[2, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[3, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[4, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11 = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[5, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[6, 6].Value));

            // The single | evaluates both sides. The list is created when the total cell is
            // non-zero or the table has rows, so a non-zero total with an empty table emits an
            // empty list. When both are zero or empty, OtherReserve is not assigned at all.
            if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value) != 0 | dtBS_OthRes.Rows.Count > 0)
            {
                ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve = new List<ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>();
                // The counter i is not declared in this method, so after the loop it is left
                // holding the table's row count.
                for (i = 0; i <= (dtBS_OthRes.Rows.Count - 1); i++)
                {
                    var OthRes = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson();
                    OthRes.Nature = dtBS_OthRes.Rows[i]["Col1"].ToString();
                    // A DBNull cell's ToString gives an empty string, which Val turns into 0, so a
                    // row with no amount is still added with Amount 0.
                    OthRes.Amount = (long)Math.Round(Conversion.Val(dtBS_OthRes.Rows[i]["Col2"].ToString()));
                    ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.Add(OthRes);
                }
            }

            // The reserve total comes from the sheet's cell, not from summing the table rows
            // above, so the two can differ if the grid and table disagree.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value));
            // TotalFund, like every other total in this method, is read as entered in the sheet
            // and not checked against its parts.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[8, 6].Value));

            // Row 9 is not read; the borrowing figures start at row 10 and run to the sources
            // total in row 14.
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.LongTermBorrowingsJson();
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[10, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[11, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[12, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.Advances = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[13, 6].Value));
            ITR7.PARTA_BS.SourcesOfFund.TotSourceFund = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[14, 6].Value));

            ITR7.PARTA_BS.ApplicationOfFunds = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.FixedAssetJson();
            // Rows 15 and 16 are not read; application of funds starts at row 17.
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[17, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[18, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[19, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.Investements = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[20, 6].Value));

            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[23, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[24, 6].Value));

            // The cash object must be created before its four fields are set, or the assignments
            // below would hit a null reference. Row 25 is not read.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson.CashNCashEquivalentsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[26, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[28, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[29, 6].Value));

            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[30, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[31, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[32, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 6].Value));

            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability = new ITR7_24MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson.CurrLiabilityJson();
            // Rows 34 and 35 are not read; current liabilities start at row 36.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[36, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[37, 6].Value));
            // This subtotal sits inside CurrLiability, while the total that includes provisions
            // (row 40) is set one level up on CurrLiabilitiesProviosions.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[38, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[39, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[40, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[41, 6].Value));

            ITR7.PARTA_BS.ApplicationOfFunds.AccBalAnyOthRes = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[42, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[43, 6].Value));
            // Rows 44 and 45 are the last cells read from the balance sheet grid.
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5 = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[44, 6].Value));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5 = (long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[45, 6].Value));
        }

        /// <summary>
        /// Fills Schedule R from a six-row grid in which each row becomes one object with the same
        /// three amount fields. Columns 1, 2 and 3 map to CorpOutOf80G2b, OthCorpReceived and
        /// CorpOthThan. ReasonsOfDiff and any earlier ITRScheduleR contents are replaced.
        /// </summary>
        private void GenerateSchedule_R(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            ITR7.ITRScheduleR = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson();
            ITR7.ITRScheduleR.ClosngBalSchJ = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmntJson();
            // Column 0 of the grid is never read; only columns 1 to 3 carry amounts.
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value));
            ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value));
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReasonsOfDiffJson();

            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            // Row 1 supplies the total of the reasons for difference as entered, not the sum of
            // rows 2 to 4 that follow.
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 3].Value));

            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 3].Value));

            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 1].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 2].Value));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 3].Value));

            // Row 5 goes into a third element type, distinct from the row 0 type and the rows 1 to
            // 4 type, though all three expose the same three fields.
            ITR7.ITRScheduleR.ClosngBalBalSheet = new ITR7_24MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt3Json();
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 1].Value));
            ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 2].Value));
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan = (long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 3].Value));
        }

        /// <summary>
        /// Builds Schedule VDA from the VDA grid, one detail entry per row, plus two totals from
        /// text boxes. Unlike the other two methods it is public. When the grid has no non-empty
        /// rows, it leaves ITR7.ScheduleVDA as it was.
        /// </summary>
        public void GenerateScheduleVDA(ref ITR7_24MainJson.ITR7Json ITR7)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleVDA = new ITR7_24MainJson.ITR7Json.ScheduleVDAJson();
                ITR7.ScheduleVDA.ScheduleVDADtls = new List<ITR7_24MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // This loop declares its own short i, separate from the counter used in the
                // balance sheet method, and walks row indexes 0 to NonEmptyRowCount - 1.
                for (short i = 0; i <= (sprVDA_Sheet1.NonEmptyRowCount - 1); i++)
                {
                    var ScheduleVDADtls = new ITR7_24MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Conversions.ToDate parses the displayed cell text and throws
                    // InvalidCastException if it is not a date. A parsed value is written as
                    // year-month-day, so 15 June 2023 becomes "2023-06-15".
                    ScheduleVDADtls.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    ScheduleVDADtls.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[i, 1].Text).ToString("yyyy-MM-dd");
                    // The head is matched against the exact combo text. Any other text, including
                    // an empty cell, leaves HeadUndIncTaxed unset for that row.
                    if (sprVDA_Sheet1.Cells[i, 2].Text == "BI:Business Income")
                    {
                        ScheduleVDADtls.HeadUndIncTaxed = "BI";
                    }
                    else if (sprVDA_Sheet1.Cells[i, 2].Text == "CG:Capital Gain")
                    {
                        ScheduleVDADtls.HeadUndIncTaxed = "CG";
                    }
                    ScheduleVDADtls.AcquisitionCost = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 3].Value));
                    ScheduleVDADtls.ConsidReceived = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 4].Value));
                    // Income is read from column 5 as entered, not derived from consideration
                    // minus cost. For example, cost 1000 and consideration 1500 do not by
                    // themselves set it to 500.
                    ScheduleVDADtls.IncomeFromVDA = (long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[i, 5].Value));
                    ITR7.ScheduleVDA.ScheduleVDADtls.Add(ScheduleVDADtls);
                }
                // Both totals come from text boxes rather than from summing the rows, and they are
                // only set when the grid has at least one row.
                ITR7.ScheduleVDA.TotIncBusiness = ((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR7.ScheduleVDA.TotIncCapGain = ((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }
}
