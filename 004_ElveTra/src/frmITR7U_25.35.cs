/*
 * Copies three sections of an income-tax return model, the balance sheet, the corpus
 * reconciliation schedule and the virtual-digital-asset schedule, from the form's spreadsheet
 * grids, a data table and two text boxes into the ITR7 object the caller passes by reference. Each
 * method creates its section's objects from scratch and overwrites any section already on the
 * object, so calling one twice keeps only the latest grid contents. Numbers are read with
 * Conversion.Val, rounded to whole units and narrowed to long under checked arithmetic. The loop
 * index used for the reserve rows is a class field shared with the rest of the form, not a local.
 */
using System;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR7U_25 : Form
    {

        /// <summary>
        /// Builds PARTA_BS by reading column 6 of the balance-sheet grid at fixed row positions,
        /// plus the variable-length reserve list from dtBS_OthRes. Rows not listed here, such as 9,
        /// 15, 16, 21, 22, 25, 34 and 35, are never read, so moving a line on the grid means
        /// changing these indices too. Every numeric cell passes through Val, which yields 0 for
        /// blank or non-numeric text, then Math.Round, which rounds halves to even (2.5 becomes 2,
        /// 3.5 becomes 4), then a checked cast that throws OverflowException if the value falls
        /// outside the long range.
        /// </summary>
        private void GeneratePatA_BS(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            // The section and its nested objects must be created top-down before any property is
            // set, because each assignment below reaches through the parent objects.
            ITR7.PARTA_BS = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson();
            ITR7.PARTA_BS.SourcesOfFund = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson();
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.Corpus80G = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[2, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherCorpus = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[3, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedInc = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[4, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.AccumulatedIncUS10_11 = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[5, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.BalDeemedInc = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[6, 6].Value)));
            // The reserve list is created only when the grid's total-other-reserve cell is nonzero
            // or the table holds at least one row; with a zero total and an empty table the list
            // is never assigned.
            if (Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value) != 0.0 || dtBS_OthRes.Rows.Count > 0)
            {
                ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson>();
                // With zero rows num is -1 and the loop body never runs, leaving an empty list
                // when only the grid total was nonzero.
                int num = checked(dtBS_OthRes.Rows.Count - 1);
                // i is a form-level field, so after this loop it holds the table's row count, and
                // any other code that reads or changes i shares that value.
                i = 0;
                while (i <= num)
                {
                    BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson otherReserveAmountJson = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.OwnFundJson.OtherReserveAmountJson();
                    // Col1 is copied as text; a database null becomes an empty string through
                    // ToString.
                    otherReserveAmountJson.Nature = dtBS_OthRes.Rows[i]["Col1"].ToString();
                    // Col2 goes through ToString and then Val, so a null or non-numeric amount
                    // becomes 0 rather than throwing, and 1500.5 rounds to 1500.
                    otherReserveAmountJson.Amount = checked((long)Math.Round(Conversion.Val(dtBS_OthRes.Rows[i]["Col2"].ToString())));
                    ITR7.PARTA_BS.SourcesOfFund.OwnFund.OtherReserve.Add(otherReserveAmountJson);
                    i = checked(i + 1);
                }
            }
            // The total is taken from grid row 7 as entered, not summed from the list above, so
            // the two are carried over independently.
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalOtherReserve = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[7, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.OwnFund.TotalFund = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[8, 6].Value)));
            // Borrowings come from rows 10 to 12 and the grand total of sources from row 14; row 9
            // is skipped.
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.SourcesOfFundJson.LongTermBorrowingsJson();
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.SecuredLoan = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[10, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.UnSecuredLoan = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[11, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.LongTermBorrowings.TotalLoanFund = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[12, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.Advances = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[13, 6].Value)));
            ITR7.PARTA_BS.SourcesOfFund.TotSourceFund = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[14, 6].Value)));
            // Application of funds resumes at row 17, skipping rows 15 and 16.
            ITR7.PARTA_BS.ApplicationOfFunds = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.FixedAssetJson();
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.GrossBlock = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[17, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.Depreciation = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[18, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.FixedAsset.NetBlock = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[19, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.Investements = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[20, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.Inventory = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[23, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.SundryDebtor = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[24, 6].Value)));
            // Cash and cash equivalents use rows 26 to 29; row 25 is skipped before this group.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrentAssetsJson.CashNCashEquivalentsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.BalWithBanks = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[26, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.CashInHand = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[27, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.Others = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[28, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.CashNCashEquivalents.TotCashNCashEquivalents = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[29, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.OtherCurrAssets = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[30, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrentAssets.TotCurrAssets = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[31, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.LoansandAdvances = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[32, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.Total = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[33, 6].Value)));
            // Current liabilities resume at row 36 after rows 34 and 35 are skipped, and the last
            // two fields below read rows 44 and 45.
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.PARTA_BSJson.ApplicationOfFundsJson.CurrentAssetsLoanAdvJson.CurrLiabilitiesProviosionsJson.CurrLiabilityJson();
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.SundryCreditor = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[36, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.OtherPayable = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[37, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.CurrLiability.TotalCurrLiabilitiesProviosions = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[38, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.Provisions = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[39, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.CurrLiabilitiesProviosions.TotCurrLiabilitiesandprovisions = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[40, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.CurrentAssetsLoanAdv.NetCurrAssets = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[41, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.AccBalAnyOthRes = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[42, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.TotalApplicationOfFunds = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[43, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesUS11_5 = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[44, 6].Value)));
            ITR7.PARTA_BS.ApplicationOfFunds.OutOf5InvModesOthUS11_5 = checked((long)Math.Round(Conversion.Val(sprBalanceSheet_Sheet1.Cells[45, 6].Value)));
        }

        /// <summary>
        /// Builds Schedule R from the first six rows of the reconciliation grid, reading columns 1,
        /// 2 and 3 into the three amount properties of each row object; column 0 is never read. Row
        /// 0 fills the closing balance, row 1 the total of differences, rows 2 to 4 the individual
        /// reasons and row 5 the balance-sheet closing balance.
        /// </summary>
        private void GenerateSchedule_R(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            ITR7.ITRScheduleR = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson();
            // Three element classes share one property layout: row 0 uses
            // ReconcilliationElmntJson, rows 1 to 4 use ReconcilliationElmnt2Json and row 5 uses
            // ReconcilliationElmnt3Json, so each row object must be created with its matching
            // class.
            ITR7.ITRScheduleR.ClosngBalSchJ = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmntJson();
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 1].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 2].Value)));
            ITR7.ITRScheduleR.ClosngBalSchJ.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[0, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReasonsOfDiffJson();
            // None of the totals are checked against their parts here; each cell is copied as
            // entered, with blanks becoming 0.
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.TotalReasonsOfDiff.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[1, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.PurchFixedAsset.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[2, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.Depreciation.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[3, 3].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt2Json();
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 1].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 2].Value)));
            ITR7.ITRScheduleR.ReasonsOfDiff.AnyOthReason.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[4, 3].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ITRScheduleRJson.ReconcilliationElmnt3Json();
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOutOf80G2b = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 1].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet.OthCorpReceived = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 2].Value)));
            ITR7.ITRScheduleR.ClosngBalBalSheet.CorpOthThan = checked((long)Math.Round(Conversion.Val(SprScheduleR_Sheet1.Cells[5, 3].Value)));
        }

        /// <summary>
        /// Builds Schedule VDA only when the asset grid has non-empty rows; otherwise ScheduleVDA
        /// is left untouched on the model. Rows 0 to NonEmptyRowCount - 1 are read in order, one
        /// list entry per row, and the two totals come from text boxes rather than being summed
        /// from the rows.
        /// </summary>
        public void GenerateScheduleVDA(ref BriteRex.API21.ITR7U_25MainJson.ITR7Json ITR7)
        {
            if (sprVDA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR7.ScheduleVDA = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleVDAJson();
                ITR7.ScheduleVDA.ScheduleVDADtls = new System.Collections.Generic.List<BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson>();
                // The counter is a short, so the checked cast throws OverflowException if the
                // count minus one exceeds 32767; a count of 3 gives num = 2 and reads rows 0, 1
                // and 2.
                short num = checked((short)(sprVDA_Sheet1.NonEmptyRowCount - 1));
                short num2 = 0;
                while (num2 <= num)
                {
                    BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson scheduleVDADtlsJson = new BriteRex.API21.ITR7U_25MainJson.ITR7Json.ScheduleVDAJson.ScheduleVDADtlsJson();
                    // Dates are parsed from the cell's display text and written as yyyy-MM-dd, so
                    // a cell showing 15/04/2024 that the current culture reads as day/month gives
                    // 2024-04-15; text that cannot be parsed makes ToDate throw and stops the
                    // whole method.
                    scheduleVDADtlsJson.DateofAcquisition = Conversions.ToDate(sprVDA_Sheet1.Cells[(int)num2, 0].Text).ToString("yyyy-MM-dd");
                    scheduleVDADtlsJson.DateofTransfer = Conversions.ToDate(sprVDA_Sheet1.Cells[(int)num2, 1].Text).ToString("yyyy-MM-dd");
                    // The comparison is binary (the false argument), so the head code is set only
                    // when the cell text matches one of the two labels exactly, including case;
                    // any other text leaves HeadUndIncTaxed unassigned.
                    if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)num2, 2].Text, "BI:Business Income", false) == 0)
                    {
                        scheduleVDADtlsJson.HeadUndIncTaxed = "BI";
                    }
                    else if (Operators.CompareString(sprVDA_Sheet1.Cells[(int)num2, 2].Text, "CG:Capital Gain", false) == 0)
                    {
                        scheduleVDADtlsJson.HeadUndIncTaxed = "CG";
                    }
                    // Cost, consideration and income are read from columns 3, 4 and 5; income is
                    // copied as entered, not computed from the other two.
                    scheduleVDADtlsJson.AcquisitionCost = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)num2, 3].Value)));
                    scheduleVDADtlsJson.ConsidReceived = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)num2, 4].Value)));
                    scheduleVDADtlsJson.IncomeFromVDA = checked((long)Math.Round(Conversion.Val(sprVDA_Sheet1.Cells[(int)num2, 5].Value)));
                    ITR7.ScheduleVDA.ScheduleVDADtls.Add(scheduleVDADtlsJson);
                    // The increment widens to long, adds one and narrows back to short under
                    // checked, which matches the limit set by num's own cast.
                    num2 = checked((short)unchecked((long)num2 + 1L));
                }
                // Both totals are parsed from text boxes with Val, so an empty box gives 0 and a
                // value such as 12,000 stops at the comma and gives 12.
                ITR7.ScheduleVDA.TotIncBusiness = checked((long)Math.Round(Conversion.Val(txtTotalVDABP.Text)));
                ITR7.ScheduleVDA.TotIncCapGain = checked((long)Math.Round(Conversion.Val(txtTotalVDACG.Text)));
            }
        }
    }
}
