/*
 * Copies the schedules of a parsed return object into the form's text boxes and spreadsheet
 * sheets. ImportScheduleMATC fills the MATC sheet by matching rows, and ImportScheduleUD fills the
 * UD sheet and then the ICDS sheet. Both methods use the class field i as a row cursor.
 * ImportScheduleMATC resets it and leaves it at 0 when its list is null, or at the list length
 * plus one otherwise. The ICDS part of ImportScheduleUD starts writing at whatever i holds on
 * entry, so the order in which these methods are called decides where ICDS rows land.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using BriteRex.API21;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using OpenQA.Selenium;
using OpenQA.Selenium.Interactions;
using OpenQA.Selenium.Support.UI;
using SHDocVw;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_26
    {
        /// <summary>
        /// Reads ITR6.ScheduleMATC without a null check, so the caller must supply it. Scalar
        /// amounts go to text boxes, per-year entries go to sheet rows starting at 1, and the
        /// current-year and total figures go to the fixed rows 16 and 17.
        /// </summary>
        private void ImportScheduleMATC(ref ITR6JSon ITR6)
        {
            txtTaxUs115JBCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxUs115JBCurrAssYr);
            txtTaxOthProvCurrAssYr.Text = Conversions.ToString(ITR6.ScheduleMATC.TaxOthProvCurrAssYr);
            txtAmtOfTaxWithCred.Text = Conversions.ToString(ITR6.ScheduleMATC.AmtOfTaxWithCred);
            // i stays 0 when the list is null, and that value is what a later ICDS import starts
            // from.
            i = 0;
            if (!Information.IsNothing(ITR6.ScheduleMATC.UtilMATCredAvl))
            {
                // The loop begins at row 1 and does not write row 0.
                i = 1;
                foreach (UtilMATCredAvlJSon utilMATCredAvlJSon in ITR6.ScheduleMATC.UtilMATCredAvl)
                {
                    // Entry k lands in row k+1 only when that row's column 1 already equals the
                    // entry's AssYr, compared with VB object equality using binary text
                    // comparison. On a mismatch the row is left untouched but i still advances.
                    // Example: with three entries whose years match rows 1 to 3, rows 1, 2 and 3
                    // are filled and i ends at 4. If the second year does not match, row 2 is
                    // skipped and i still ends at 4.
                    if (Operators.ConditionalCompareObjectEqual(sprMATC_Sheet1.Cells[i, 1].Value, utilMATCredAvlJSon.AssYr, false))
                    {
                        sprMATC_Sheet1.Cells[i, 2].Value = utilMATCredAvlJSon.MATCredGross;
                        sprMATC_Sheet1.Cells[i, 3].Value = utilMATCredAvlJSon.MATCredSetOff;
                        sprMATC_Sheet1.Cells[i, 4].Value = utilMATCredAvlJSon.MATCredBF;
                        sprMATC_Sheet1.Cells[i, 5].Value = utilMATCredAvlJSon.MATCredUtilCurrYr;
                        sprMATC_Sheet1.Cells[i, 6].Value = utilMATCredAvlJSon.BalMATCredCF;
                    }
                    // A checked increment, so an overflow throws instead of wrapping.
                    checked { i++; }
                }
            }
            // Rows 16 and 17 are written at fixed positions whatever the list length, so a list
            // long enough to reach them would have its matched values overwritten here.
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
        /// Does nothing to the UD sheet when ITRScheduleUD is null. The ICDS import below runs
        /// independently of that check.
        /// </summary>
        private void ImportScheduleUD(ref ITR6JSon ITR6)
        {
            if (!Information.IsNothing(ITR6.ITRScheduleUD))
            {
                sprSchUD_Sheet1.Cells[0, 0].Text = ITR6.ITRScheduleUD.CurrAssYr;
                sprSchUD_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurBalCFNY);
                sprSchUD_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR6.ITRScheduleUD.CurAllowBalCFNY);
                // Row 0 already holds the current-year line, so the loop starts at row 1.
                short row = 1;
                if (!Information.IsNothing(ITR6.ITRScheduleUD) && !Information.IsNothing(ITR6.ITRScheduleUD.ScheduleUD))
                {
                    foreach (ScheduleUDJSon scheduleUDJSon in ITR6.ITRScheduleUD.ScheduleUD)
                    {
                        // Grows the sheet before writing so that the written row is never the last
                        // one. Example: with RowCount 3 and row 2, RowCount becomes 4, leaving row
                        // 3 after the written row.
                        if (row >= checked(sprSchUD_Sheet1.RowCount - 1) )
                        {
                            sprSchUD_Sheet1.RowCount = checked(sprSchUD_Sheet1 .RowCount + 1);
                        }
                        sprSchUD_Sheet1.Cells[(int)row, 0].Text = scheduleUDJSon.AssYr;
                        sprSchUD_Sheet1.Cells[(int)row, 1].Value = scheduleUDJSon.AmtBFUD;
                        sprSchUD_Sheet1.Cells[(int)row, 2].Value = scheduleUDJSon.AmtAdjOptTaxUs115BAA;
                        sprSchUD_Sheet1.Cells[(int)row, 3].Value = scheduleUDJSon.AmtDeprSOCY;
                        // Conversion.Val parses the leading numeric part of the value's text and
                        // gives 0 for non-numeric text, so columns 4 to 7 hold doubles while
                        // columns 1 to 3 take the values as they are.
                        sprSchUD_Sheet1.Cells[(int)row, 4].Value = Conversion.Val(scheduleUDJSon.BalCFNY);
                        sprSchUD_Sheet1.Cells[(int)row, 5].Value = Conversion.Val(scheduleUDJSon.AmtBFUAllow);
                        sprSchUD_Sheet1.Cells[(int)row, 6].Value = Conversion.Val(scheduleUDJSon.AmtAllowSOCY);
                        sprSchUD_Sheet1.Cells[(int)row, 7].Value = Conversion.Val(scheduleUDJSon.AllowBalCFNY);

                        // The counter is widened to long and cast back to short under checked, so
                        // passing 32767 rows throws OverflowException.
                        row = checked((short)unchecked((int)row + 1L));
                    }
                }
                // Totals map to txtUD1 through txtUD7 in the order written here, with txtUD7
                // holding the 115BAA adjustment total.
                txtUD1.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUDepritAmt);
                txtUD7.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotAmtAdjOptTaxUs115BAA);
                txtUD2.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrdepritSetoffInc);
                txtUD3.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotDepritBalCFNY);
                txtUD4.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotBFUAllowAmt);
                txtUD5.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotCurYrAllowSetoffInc);
                txtUD6.Text = Conversions.ToString(ITR6.ITRScheduleUD.TotalBalCFNY);
            }
            // Each category present in ScheduleICDS fills the next row at i in the fixed order
            // below, then adds one row to the sheet and advances i. An absent category leaves no
            // gap. The start row is whatever i held on entry, because this method does not reset
            // it.
            if (!Information.IsNothing(ITR6.ScheduleICDS))
            {
                if (!Information.IsNothing(ITR6.ScheduleICDS.AccPolicyAmtDetl))
                {
                    // Column 0 gets a fixed label, and columns 1 to 3 get increase, decrease and
                    // net effect.
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.InventoriesValueDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ConstContractsAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.RevenueRcgAmtDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.TangibleFixedAssetDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ForeignExgRatesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes in Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.GovtGrantsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.SecuritiesDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.BorrowingCostsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!Information.IsNothing(ITR6.ScheduleICDS.ProvAssetsDetl))
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities and Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR6.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR6.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR6.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
                    i = checked(i + 1);
                }

                // Only the increase and decrease totals are shown, and the net effect of the total
                // is not written anywhere.
                if (!Information.IsNothing(ITR6.ScheduleICDS.TotalNetAmtDetl))
                {
                    txtSchICDSTotal.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                    txtSchICDSTotalNegative.Text = Conversions.ToString(ITR6.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
                }
            }

            // Runs even when ScheduleICDS is null and keeps at least one row after row i. Example:
            // with i 3 and RowCount 4, RowCount becomes 5.
            if (i >= checked(sprSchICDS_Sheet1.RowCount - 1))
            {
                sprSchICDS_Sheet1.RowCount = checked(sprSchICDS_Sheet1.RowCount + 1);
            }

            // Calls the sheet's change handler directly with a null sender and null arguments, so
            // it runs once after every import, including when no ICDS data was present.
            sprSchICDS_Change(null, null);
        }
    }
}
