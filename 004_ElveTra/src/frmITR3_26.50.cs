/*
 * Fills the form's spreadsheet grids and text boxes from an ITR3JSon object that has already been
 * loaded. Each import method checks one schedule for presence with Information.IsNothing and skips
 * it when absent. Where a schedule exists, the method copies its amounts into fixed cells or
 * appends rows. ImportScheduleICDS and ImportSchedule10AA both use the form-level counter i as
 * their row cursor, so they must not run at the same time. Each resets i to zero before use, so
 * they can be called in any order.
 */
using System;
using System.Windows.Forms;
using static BriteRex.API21.ITR3_26MainJson;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule10AAJSon;
using static BriteRex.API21.ITR3_26MainJson.ITRJSon.Schedule10AAJSon.DeductSEZJson.DedUs10DetailJson.UndertakingJson.DedFromUndertakingWithAyJson;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using FarPoint.Win.Spread;



namespace ElveTra
{
    public partial class frmITR3_26 : System.Windows.Forms.Form 
    {
        /// <summary>
        /// Writes the depreciation summaries into column 2 of sprDEP_Sheet1 and then sprDCG_Sheet1,
        /// using the same fixed row layout for both. Rows 1 to 5 take the plant and machinery
        /// blocks and their total, and rows 7 to 10 take the building blocks and their total. Rows
        /// 11 to 14 take furniture, intangibles, ships and total depreciation. Row 0 and row 6 are
        /// never written here, so whatever the grid already holds there stays.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref ITR3JSon ITR3)
        {
            int column1 = 2;
            // When ScheduleDEP is absent, nothing is written to sprDEP_Sheet1 and any values from
            // an earlier import stay in place.
            if (Information.IsNothing(ITR3.ScheduleDEP) == false)
            {
                // Plant and building summaries are nested objects, so each is checked before its
                // rows are filled. The four single-value rows below are written whenever
                // ScheduleDEP exists.
                if (Information.IsNothing(ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary) == false)
                {
                    // Rows 1 to 4 follow the 15, 30, 40 and 45 percent blocks in that order, and
                    // row 5 takes their total as stored, not a sum computed here.
                    sprDEP_Sheet1.Cells[1, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent;
                    sprDEP_Sheet1.Cells[2, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent;
                    sprDEP_Sheet1.Cells[3, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[4, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent;
                    sprDEP_Sheet1.Cells[5, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach;
                }
                if (Information.IsNothing(ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary) == false)
                {
                    // Building blocks are 5, 10 and 40 percent in rows 7 to 9, with the stored
                    // total in row 10.
                    sprDEP_Sheet1.Cells[7, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent;
                    sprDEP_Sheet1.Cells[8, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent;
                    sprDEP_Sheet1.Cells[9, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[10, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng;
                }
                // These four properties are assigned directly as cell values, with no conversion.
                sprDEP_Sheet1.Cells[11, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary;
                sprDEP_Sheet1.Cells[12, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary;
                sprDEP_Sheet1.Cells[13, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.ShipsSummary;
                sprDEP_Sheet1.Cells[14, column1].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation;
            }

            column1 = 2;
            // Mirrors the block above for the capital-gains variant, reading from
            // SummaryFromDeprSchCG into sprDCG_Sheet1 with identical row numbers. A layout change
            // in one grid therefore needs the matching change in the other.
            if (Information.IsNothing(ITR3.ScheduleDCG) == false)
            {
                if (Information.IsNothing(ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG) == false)
                {
                    sprDCG_Sheet1.Cells[1, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent;
                    sprDCG_Sheet1.Cells[2, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent;
                    sprDCG_Sheet1.Cells[3, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[4, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent;
                    sprDCG_Sheet1.Cells[5, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach;
                }
                if (Information.IsNothing(ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG) == false)
                {
                    sprDCG_Sheet1.Cells[7, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent;
                    sprDCG_Sheet1.Cells[8, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent;
                    sprDCG_Sheet1.Cells[9, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[10, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng;
                }
                sprDCG_Sheet1.Cells[11, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, column1].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Appends one row to sprSchICDS_Sheet1 for each ICDS category present in the return, in a
        /// fixed order, and then copies the two totals into text boxes. Column 0 gets a fixed
        /// label. Columns 1 to 3 get the increase, decrease and net effect.
        /// </summary>
        private void ImportScheduleICDS(ref ITR3JSon ITR3)
        {
            // i is reset even when ScheduleICDS is absent, so the next writer of i always starts
            // from row 0.
            i = 0;
            if (Information.IsNothing(ITR3.ScheduleICDS) == false)
            {
                if (Information.IsNothing(ITR3.ScheduleICDS.AccPolicyAmtDetl) == false)
                {
                    // Rows are packed with no gaps: a missing category takes no row. For example,
                    // if only AccPolicyAmtDetl and SecuritiesDetl are present, they land in rows 0
                    // and 1.
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    // RowCount grows by one after each written row. The next category's row i then
                    // exists, provided the sheet started with at least one row. The sheet ends
                    // with its starting count plus the number of categories written, so existing
                    // rows are not cleared first.
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.InventoriesValueDetl) == false)
                {
                    // Same four-cell pattern as above. Each block differs only in its label and
                    // its source property.
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation Of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.ConstContractsAmtDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.RevenueRcgAmtDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.TangibleFixedAssetDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.ForeignExgRatesDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes In Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.GovtGrantsDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.SecuritiesDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.BorrowingCostsDetl) == false)
                {
                    // Only the increment form differs from the neighbouring blocks; the result is
                    // the same.
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = i + 1;
                }
                if (Information.IsNothing(ITR3.ScheduleICDS.ProvAssetsDetl) == false)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities And Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount = sprSchICDS_Sheet1.RowCount + 1;
                    i = Convert.ToInt32(i + 1);
                }
                // Only IncreaseInProfit and DecreaseInProfit of TotalNetAmtDetl are shown; its
                // NetEffect is not written anywhere in this method.
                txtSchICDSTotal.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                txtSchICDSTotalNegative.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
            }
        }

        /// <summary>
        /// Lists each assessment-year entry of the Schedule10AA undertaking deduction in
        /// sprSch10AA_Sheet1 and then shows the total. Unlike the ICDS import, it reuses rows that
        /// already exist and adds a row only when needed.
        /// </summary>
        private void ImportSchedule10AA(ref ITR3JSon ITR3)
        {
            if (Information.IsNothing(ITR3.Schedule10AA) == false)
            {
                // i is reset only inside the presence check. When Schedule10AA is absent, i keeps
                // whatever value it had.
                i = 0;
                if (Information.IsNothing(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy) == false)
                {
                    //foreach loop starts here
                    foreach (var item in ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        // The sheet grows only when the write position reaches the last row, so
                        // one empty row always stays below the data. For example, with RowCount 3,
                        // items go to rows 0 and 1 unchanged. At i = 2 the test 2 >= 2 holds, so
                        // RowCount becomes 4 before row 2 is written.
                        if (i >= (sprSch10AA_Sheet1.RowCount - 1))
                        {
                            sprSch10AA_Sheet1.RowCount = sprSch10AA_Sheet1.RowCount + 1;
                        }
                        // The assessment year is written as text and the deduction as a cell
                        // value. Rows beyond the imported items are not cleared.
                        sprSch10AA_Sheet1.Cells[i, 0].Text = Convert.ToString(item.AssmtYrUnit);
                        sprSch10AA_Sheet1.Cells[i, 1].Value = item.DedUs10Sub;
                        i = i + 1;
                    }
                    //foreach loop ends here
                }
                // The total is read from DedUs10Detail and is not summed from the rows just
                // written.
                txtTotalSch10AA.Text = Conversions.ToString(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.TotalDedUs10Sub);
            }
            // The grid's change handler is invoked directly, with null sender and arguments. It
            // runs on every call, even when Schedule10AA is absent.
            sprSch10AA_Change(null, null);
        }

    }
}
