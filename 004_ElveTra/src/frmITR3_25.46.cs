/*
 * Copies schedule figures from a parsed ITR3 JSON object into the form's spreadsheet grids and
 * text boxes, with one method per schedule. Each method reads one section and tests it for null,
 * then writes values into fixed cells or fills rows one after another. The ICDS and 10AA importers
 * share the form field i as their running row index, and each sets it back to zero before filling
 * its own grid. The ITR3 object is passed by reference but is only read; nothing is written back
 * into it.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR3_25MainJson;

namespace ElveTra
{
    public partial class frmITR3_25
    {
        /// <summary>
        /// Fills column 2 of the depreciation grid (sprDEP_Sheet1) and the capital-gains
        /// depreciation grid (sprDCG_Sheet1) using one fixed row layout. Rows 1 to 5 hold plant and
        /// machinery, rows 7 to 10 hold buildings, and rows 11 to 14 hold furniture, intangibles,
        /// ships and the overall total. Rows 0 and 6 are never written, so any text already in them
        /// stays as it is.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref ITRJSon.ITR3JSon ITR3)
        {
            // Every summary value goes into this one column. The row index alone picks which
            // figure a cell holds.
            short j = 2;
            if (!(ITR3.ScheduleDEP == null))
            {
                // A missing plant and machinery summary leaves rows 1 to 5 untouched. The rows
                // below are still filled, because this test only guards this block.
                if (!(ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary == null))
                {
                    sprDEP_Sheet1.Cells[1, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent;
                    sprDEP_Sheet1.Cells[2, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent;
                    sprDEP_Sheet1.Cells[3, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[4, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent;
                    // Row 5 takes the plant and machinery total as supplied. The four block values
                    // above are not added up here.
                    sprDEP_Sheet1.Cells[5, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach;
                }

                // A missing building summary skips only rows 7 to 10, in the same way as the plant
                // and machinery block.
                if (!(ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary == null))
                {
                    sprDEP_Sheet1.Cells[7, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent;
                    sprDEP_Sheet1.Cells[8, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent;
                    sprDEP_Sheet1.Cells[9, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[10, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng;
                }

                // These four values are plain fields of the summary, not nested objects, so they
                // are written without a null test of their own.
                sprDEP_Sheet1.Cells[11, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary;
                sprDEP_Sheet1.Cells[12, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary;
                sprDEP_Sheet1.Cells[13, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.ShipsSummary;
                sprDEP_Sheet1.Cells[14, j].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation;
            }

            // The capital-gains grid uses the same column 2 and the same row layout as the
            // depreciation grid. This lets the two sheets line up row for row.
            j = 2;
            // The capital-gains section is tested on its own. One schedule can be imported while
            // the other is absent.
            if (!(ITR3.ScheduleDCG == null))
            {
                if (!(ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG == null))
                {
                    sprDCG_Sheet1.Cells[1, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent;
                    sprDCG_Sheet1.Cells[2, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent;
                    sprDCG_Sheet1.Cells[3, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[4, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent;
                    sprDCG_Sheet1.Cells[5, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach;
                }

                if (!(ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG == null))
                {
                    sprDCG_Sheet1.Cells[7, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent;
                    sprDCG_Sheet1.Cells[8, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent;
                    sprDCG_Sheet1.Cells[9, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[10, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng;
                }

                // Rows 11 to 14 mirror rows 11 to 14 of the depreciation grid, but take their
                // values from the capital-gains summary.
                sprDCG_Sheet1.Cells[11, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, j].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }
        /// <summary>
        /// Builds the ICDS grid one row per detail item that is present, in a fixed order. Column 0
        /// is a label, column 1 the increase in profit, column 2 the decrease, and column 3 the net
        /// effect. A missing item leaves no gap. For example, if only the accounting-policy and
        /// securities details exist, they land on rows 0 and 1 and the row count grows by two.
        /// </summary>
        private void ImportScheduleICDS(ref ITRJSon.ITR3JSon ITR3)
        {
            // The shared field i is reset here, outside the null test. It is therefore zero after
            // this method even when the ICDS section is absent.
            i = 0;
            if (!(ITR3.ScheduleICDS == null))
            {
                // Each of the ten detail blocks below follows the same steps. It writes the row at
                // i, adds one row to the sheet, then moves i on by one.
                if (!(ITR3.ScheduleICDS.AccPolicyAmtDetl == null))
                {
                    // Conversions.ToInteger turns i into the int that the Cells indexer expects.
                    // The label text is fixed here, not taken from the JSON.
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    // Both local variables point to the same SheetView. The row count change below
                    // acts on sprSchICDS_Sheet1 itself.
                    FarPoint.Win.Spread.SheetView argvwSheetView = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView1 = argvwSheetView;
                    // The row is added after the current one is written, which makes room for the
                    // next item. The checked block throws OverflowException if the count would
                    // overflow.
                    argvwSheetView1.RowCount = checked(argvwSheetView1.RowCount + 1);
                    // This advances the row index, so the next present item goes on the row just
                    // added.
                    i = checked(i + 1);
                }

                // Inventory valuation goes on the next free row. That is row 0 when no
                // accounting-policy detail exists.
                if (!(ITR3.ScheduleICDS.InventoriesValueDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Valuation Of Inventories";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView2 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView3 = argvwSheetView2;
                    argvwSheetView3.RowCount = checked(argvwSheetView3.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.ConstContractsAmtDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView4 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView5 = argvwSheetView4;
                    argvwSheetView5.RowCount = checked(argvwSheetView5.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.RevenueRcgAmtDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView6 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView7 = argvwSheetView6;
                    argvwSheetView7.RowCount = checked(argvwSheetView7.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.TangibleFixedAssetDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView8 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView9 = argvwSheetView8;
                    argvwSheetView9.RowCount = checked(argvwSheetView9.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.ForeignExgRatesDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Changes In Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView10 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView11 = argvwSheetView10;
                    argvwSheetView11.RowCount = checked(argvwSheetView11.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.GovtGrantsDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView12 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView13 = argvwSheetView12;
                    argvwSheetView13.RowCount = checked(argvwSheetView13.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.SecuritiesDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.SecuritiesDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView14 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView15 = argvwSheetView14;
                    argvwSheetView15.RowCount = checked(argvwSheetView15.RowCount + 1);
                    i = checked(i + 1);
                }

                if (!(ITR3.ScheduleICDS.BorrowingCostsDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView16 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView17 = argvwSheetView16;
                    argvwSheetView17.RowCount = checked(argvwSheetView17.RowCount + 1);
                    i = checked(i + 1);
                }

                // This is the last of the ten fixed categories. The label string is the only place
                // where its full name appears.
                if (!(ITR3.ScheduleICDS.ProvAssetsDetl == null))
                {
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = "Provisions, Contingent Liabilities And Contingent Assets";
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = ITR3.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 2].Value = ITR3.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[Conversions.ToInteger(i), 3].Value = ITR3.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    FarPoint.Win.Spread.SheetView argvwSheetView18 = sprSchICDS_Sheet1;
                    FarPoint.Win.Spread.SheetView argvwSheetView19 = argvwSheetView18;
                    argvwSheetView19.RowCount = checked(argvwSheetView19.RowCount + 1);
                    i = checked(i + 1);
                }

                // The totals come from TotalNetAmtDetl: the increase goes into txtSchICDSTotal and
                // the decrease into txtSchICDSTotalNegative. The net-effect total is not shown
                // anywhere.
                txtSchICDSTotal.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                txtSchICDSTotalNegative.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
            }
        }
        /// <summary>
        /// Lists each assessment-year deduction entry of the 10AA schedule in sprSch10AA_Sheet1.
        /// Column 0 holds the year and unit text, and column 1 the deduction amount. The schedule
        /// total goes into txtTotalSch10AA, and afterwards the grid's change handler is called.
        /// </summary>
        private void ImportSchedule10AA(ref ITRJSon.ITR3JSon ITR3)
        {
            // When the 10AA section is absent, i is left unchanged and the grid is not touched.
            // The change handler at the end still runs.
            if (!(ITR3.Schedule10AA == null))
            {
                // The shared row index restarts at zero, so entries are written from the top of
                // the grid.
                i = 0;
                // A null entry list skips the row fill, but the total is still read below.
                if (!(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy == null))
                {
                    // The entries are written in the order the collection lists them, one grid row
                    // for each.
                    foreach (BriteRex.API21.ITR3_25MainJson.ITRJSon.Schedule10AAJSon.DeductSEZJson.DedUs10DetailJson.UndertakingJson.DedFromUndertakingWithAyJson temp_loopVar_DedFromUndertakingWithAy in ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        // The grid grows whenever the row about to be written is its last one, so
                        // one spare row always stays below the filled rows. Example: with RowCount
                        // 3, entries at i = 0 and i = 1 fit. At i = 2 the test 2 >= 2 holds, so
                        // RowCount becomes 4 before row 2 is written.
                        if (i >= checked(sprSch10AA_Sheet1.RowCount - 1))
                        {
                            FarPoint.Win.Spread.SheetView argvwSheetView = sprSch10AA_Sheet1;
                            FarPoint.Win.Spread.SheetView argvwSheetView1 = argvwSheetView;
                            argvwSheetView1.RowCount = checked(argvwSheetView1.RowCount + 1);
                        }

                        // The assessment-year unit goes into the cell's Text. The deduction goes
                        // into Value, so it keeps its own type.
                        sprSch10AA_Sheet1.Cells[Conversions.ToInteger(i), 0].Text = temp_loopVar_DedFromUndertakingWithAy.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[Conversions.ToInteger(i), 1].Value = temp_loopVar_DedFromUndertakingWithAy.DedUs10Sub;
                        // The checked block makes an overflow throw rather than wrap to a negative
                        // row index.
                        i = checked(i + 1);
                    }
                }

                // The total is taken straight from the JSON's TotalDedUs10Sub. It is not added up
                // from the rows written above.
                txtTotalSch10AA.Text = Conversions.ToString(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.TotalDedUs10Sub);
            }

            // The sheet's change handler is called directly with a null sender and null event
            // arguments. It runs after any rows and the total have been filled, and it runs
            // whether or not the 10AA section was present.
            sprSch10AA_Change(null, null);
        }
    }
}
