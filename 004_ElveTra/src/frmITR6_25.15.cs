/*
 * Copies values from a deserialized ITR6 JSON object into this form's text boxes and FarPoint
 * Spread sheets, one method per group of schedules. ImportScheduleMATC fills the MAT credit fields
 * and a grid whose rows are matched to list entries by position and checked against the assessment
 * year. ImportScheduleUD fills the unabsorbed depreciation grid, adding rows as entries arrive,
 * and then the ICDS grid. Both methods use the form-level counter i as a row index, and
 * ImportScheduleUD starts writing ICDS rows at whatever value i holds on entry, so the order in
 * which they are called decides where ICDS rows land. Lists and sub-objects checked with IsNothing
 * are skipped when null, which leaves the existing cell contents unchanged.
 */
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {
        /// <summary>
        /// Row cursor shared by both methods: ImportScheduleMATC sets it to 0 or 1 and advances it,
        /// and ImportScheduleUD reads and advances it without resetting it.
        /// </summary>
        private int i = default;

        /// <summary>
        /// Fills the MAT credit text boxes, the per-year utilisation rows and the fixed
        /// current-year and total rows of sprMATC from ITR6.ScheduleMATC.
        /// </summary>
        private void ImportScheduleMATC(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxUs115JBCurrAssYr);
            txtTaxOthProvCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxOthProvCurrAssYr);
            txtAmtOfTaxWithCred.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtOfTaxWithCred);
            // If UtilMATCredAvl is null, i stays 0 here, and a later ImportScheduleUD would then
            // start its ICDS rows at row 0.
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleMATC.UtilMATCredAvl))
            {
                // Year rows start at row 1, so list entry k is paired with sheet row k+1.
                i = 1;
                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.UtilMATCredAvlJSon UtilMatrix in ITR6.ScheduleMATC.UtilMATCredAvl)
                {
                    // Each entry is checked only against the year already in column 1 of its
                    // paired row, and the compare is binary (not text) when both values are
                    // strings. A match writes columns 2 to 6. On a mismatch the row is left alone
                    // and the entry is not searched for elsewhere. Example: rows 1 and 2 hold
                    // years A and C, entries are A then B: row 1 is filled, row 2 is untouched,
                    // and B is dropped.
                    if (Operators.ConditionalCompareObjectEqual(sprMATC_Sheet1.Cells[i, 1].Value, UtilMatrix.AssYr, false))
                    {
                        sprMATC_Sheet1.Cells[i, 2].Value = UtilMatrix.MATCredGross;
                        sprMATC_Sheet1.Cells[i, 3].Value = UtilMatrix.MATCredSetOff;
                        sprMATC_Sheet1.Cells[i, 4].Value = UtilMatrix.MATCredBF;
                        sprMATC_Sheet1.Cells[i, 5].Value = UtilMatrix.MATCredUtilCurrYr;
                        sprMATC_Sheet1.Cells[i, 6].Value = UtilMatrix.BalMATCredCF;
                    }
                    // Advances on every entry, matched or not, which keeps the position pairing.
                    // After n entries i equals n+1.
                    i += 1;
                }
            }
            // Rows 16 and 17 are fixed positions, row 16 for the current year and row 17 for
            // totals. They are written even when the list is null.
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
        /// Fills the unabsorbed depreciation grid and its total boxes from ITRScheduleUD, then
        /// appends one sprSchICDS row per ICDS category present, starting at the shared cursor i.
        /// </summary>
        private void ImportScheduleUD(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // Row counter for the UD grid. Convert.ToInt16 throws OverflowException if it would
            // pass 32767.
            short j = default;
            if (!Information.IsNothing(ITR6.ITRScheduleUD))
            {
                // Row 0 holds the current assessment year and its carried-forward balances.
                // Entries from the list start at row 1.
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR6.ITRScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurBalCFNY);
                sprSchUD_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurAllowBalCFNY);
                j = 1;
                if (!Information.IsNothing(ITR6.ITRScheduleUD) && !Information.IsNothing(ITR6.ITRScheduleUD.ScheduleUD))
                {
                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ScheduleUDJSon _schUD in ITR6.ITRScheduleUD.ScheduleUD)
                    {
                        // Keeps at least one spare row below the row being written. Example:
                        // RowCount 3, j = 2 meets 2 >= 2, so RowCount becomes 4 before row 2 is
                        // filled.
                        if (j >= sprSchUD_Sheet1.RowCount - 1)
                            sprSchUD_Sheet1.RowCount += 1;
                        sprSchUD_Sheet1.Cells[j, 0].Text = _schUD.AssYr;
                        sprSchUD_Sheet1.Cells[j, 1].Value = _schUD.AmtBFUD;
                        sprSchUD_Sheet1.Cells[j, 2].Value = _schUD.AmtAdjOptTaxUs115BAA;
                        sprSchUD_Sheet1.Cells[j, 3].Value = _schUD.AmtDeprSOCY;
                        // Conversion.Val turns these four values into Doubles by reading their
                        // leading number, and gives 0 when there is none. Columns 1 to 3 are
                        // stored as they come.
                        sprSchUD_Sheet1.Cells[j, 4].Value = Conversion.Val(_schUD.BalCFNY);
                        sprSchUD_Sheet1.Cells[j, 5].Value = Conversion.Val(_schUD.AmtBFUAllow);
                        sprSchUD_Sheet1.Cells[j, 6].Value = Conversion.Val(_schUD.AmtAllowSOCY);
                        sprSchUD_Sheet1.Cells[j, 7].Value = Conversion.Val(_schUD.AllowBalCFNY);
                        j = Convert.ToInt16(j + 1);
                    }
                }

                // The totals are set only inside this block, so when ITRScheduleUD is null the
                // total boxes keep their earlier text.
                txtUD1.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUDepritAmt);
                txtUD7.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotAmtAdjOptTaxUs115BAA);
                txtUD2.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrdepritSetoffInc);
                txtUD3.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotDepritBalCFNY);
                txtUD4.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUAllowAmt);
                txtUD5.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrAllowSetoffInc);
                txtUD6.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotalBalCFNY);

            }

            // Runs whether or not ITRScheduleUD was present.
            if (!Information.IsNothing(ITR6.ScheduleICDS))
            {
                if (!Information.IsNothing(ITR6.ScheduleICDS.AccPolicyAmtDetl))
                {
                    // Written at row i, which this method never resets. Example: if
                    // ImportScheduleMATC handled three entries just before, i is 4 and the first
                    // category lands on row 4.
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    // Each category that is present takes the next row and then adds one row to
                    // the sheet, so up to ten categories pack together in this fixed order. An
                    // absent category leaves no gap.
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.InventoriesValueDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.ConstContractsAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.RevenueRcgAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.TangibleFixedAssetDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.ForeignExgRatesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes in Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.GovtGrantsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.SecuritiesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.BorrowingCostsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                if (!Information.IsNothing(ITR6.ScheduleICDS.ProvAssetsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities and Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }
                // The net total goes into two text boxes, not the grid, so i is not advanced.
                if (!Information.IsNothing(ITR6.ScheduleICDS.TotalNetAmtDetl))
                {
                    txtSchICDSTotal.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                    txtSchICDSTotalNegative.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
                }
              
            }
            // Same spare-row rule as the UD grid. The check also runs when ScheduleICDS is null.
            if (i >= sprSchICDS_Sheet1.RowCount - 1)
                sprSchICDS_Sheet1.RowCount += 1;
            // Calls the sheet's change handler directly, with null for both sender and event
            // arguments, once all ICDS rows and totals are in place.
            sprSchICDS_Change(null, null);

        }

        
    }
}
