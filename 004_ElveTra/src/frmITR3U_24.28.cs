/*
 * Copies one parsed ITR3 return object into the form's spreadsheet grids and total text boxes.
 * Each import method checks that its schedule exists and then writes fields into fixed cells. The
 * depreciation summaries (DEP and DCG) fill fixed rows of column 2. The ICDS categories are packed
 * row by row using the form field i as a row cursor. The 10AA deduction items are also written row
 * by row, after which the grid's change handler is run. None of the methods reassign ITR3, so the
 * ref parameter only passes the caller's object through.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Windows.Forms;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Fills sprDEP_Sheet1 and then sprDCG_Sheet1 with the same row layout. Rows 1–5 hold the
        /// plant and machinery blocks and total, rows 7–10 the building blocks and total, and rows
        /// 11–14 the furniture, intangible, ships and overall depreciation values. Row 6 is never
        /// written. Cells that are skipped keep whatever they held before.
        /// </summary>
        private void ImportScheduleDEP_DCG(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // The second cell index, so every value in both sheets lands in column 2.
            int r = 2;
            //Dep
            if (ITR3.ScheduleDEP is not null)
            {
                // If the plant and machinery summary is absent, rows 1–5 are left unchanged rather
                // than cleared.
                if (ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary is not null)
                {
                    sprDEP_Sheet1.Cells[1, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot15Percent;
                    sprDEP_Sheet1.Cells[2, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot30Percent;
                    sprDEP_Sheet1.Cells[3, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[4, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.DeprBlockTot45Percent;
                    sprDEP_Sheet1.Cells[5, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.PlantMachinerySummary.TotPlntMach;
                }
                // Only 5, 10 and 40 percent blocks exist for buildings, so rows 7–9 take those and
                // row 10 the building total.
                if (ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary is not null)
                {
                    sprDEP_Sheet1.Cells[7, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot5Percent;
                    sprDEP_Sheet1.Cells[8, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot10Percent;
                    sprDEP_Sheet1.Cells[9, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.DeprBlockTot40Percent;
                    sprDEP_Sheet1.Cells[10, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.BuildingSummary.TotBuildng;
                }
                // These four rows are written whenever ScheduleDEP exists, with no null check of
                // their own.
                sprDEP_Sheet1.Cells[11, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.FurnitureSummary;
                sprDEP_Sheet1.Cells[12, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.IntangibleAssetSummary;
                sprDEP_Sheet1.Cells[13, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.ShipsSummary;
                sprDEP_Sheet1.Cells[14, r].Value = ITR3.ScheduleDEP.SummaryFromDeprSch.TotalDepreciation;
            }

            //DCG
            r = 2;
            // Same layout as the DEP block above, read from the capital-gain summary types (the
            // CG-suffixed properties) into sprDCG_Sheet1.
            if (ITR3.ScheduleDCG is not null)
            {
                if (ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG is not null)
                {
                    sprDCG_Sheet1.Cells[1, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot15Percent;
                    sprDCG_Sheet1.Cells[2, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot30Percent;
                    sprDCG_Sheet1.Cells[3, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[4, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.DeprBlockTot45Percent;
                    sprDCG_Sheet1.Cells[5, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.PlantMachinerySummaryCG.TotPlntMach;
                }

                if (ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG is not null)
                {
                    sprDCG_Sheet1.Cells[7, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot5Percent;
                    sprDCG_Sheet1.Cells[8, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot10Percent;
                    sprDCG_Sheet1.Cells[9, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.DeprBlockTot40Percent;
                    sprDCG_Sheet1.Cells[10, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.BuildingSummaryCG.TotBuildng;
                }
                sprDCG_Sheet1.Cells[11, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.FurnitureSummary;
                sprDCG_Sheet1.Cells[12, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.IntangibleAssetSummary;
                sprDCG_Sheet1.Cells[13, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.ShipsSummary;
                sprDCG_Sheet1.Cells[14, r].Value = ITR3.ScheduleDCG.SummaryFromDeprSchCG.TotalDepreciation;
            }
        }

        /// <summary>
        /// Writes one row per ICDS category that is present: a fixed label in column 0, then the
        /// increase, decrease and net effect in columns 1–3. Absent categories leave no gap. For
        /// example, if only inventories, securities and borrowing costs are present, they land in
        /// rows 0, 1 and 2 in that order, and RowCount rises by 3.
        /// </summary>
        private void ImportScheduleICDS(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // i is a form field also used by ImportSchedule10AA, so it is reset here to start at
            // row 0. The reset happens even when ScheduleICDS is null.
            i = 0;
            if (ITR3.ScheduleICDS is not null)
            {
                if (ITR3.ScheduleICDS.AccPolicyAmtDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Accounting Policies";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.AccPolicyAmtDetl.NetEffect;
                    // RowCount grows by one for every category written, whatever its current
                    // value. ImportSchedule10AA, by contrast, grows the sheet only when the cursor
                    // nears the end.
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.InventoriesValueDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Valuation Of Inventories";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.InventoriesValueDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.InventoriesValueDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.InventoriesValueDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.ConstContractsAmtDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Construction Contracts";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ConstContractsAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.RevenueRcgAmtDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Revenue Recognition";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.RevenueRcgAmtDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.TangibleFixedAssetDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Tangible Fixed Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.TangibleFixedAssetDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.ForeignExgRatesDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Changes In Foreign Exchange Rates";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ForeignExgRatesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.GovtGrantsDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Government Grants";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.GovtGrantsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.GovtGrantsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.GovtGrantsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.SecuritiesDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Securities";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.SecuritiesDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.SecuritiesDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.SecuritiesDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.BorrowingCostsDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Borrowing Costs";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.BorrowingCostsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                if (ITR3.ScheduleICDS.ProvAssetsDetl is not null)
                {
                    sprSchICDS_Sheet1.Cells[i, 0].Text = "Provisions, Contingent Liabilities And Contingent Assets";
                    sprSchICDS_Sheet1.Cells[i, 1].Value = ITR3.ScheduleICDS.ProvAssetsDetl.IncreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 2].Value = ITR3.ScheduleICDS.ProvAssetsDetl.DecreaseInProfit;
                    sprSchICDS_Sheet1.Cells[i, 3].Value = ITR3.ScheduleICDS.ProvAssetsDetl.NetEffect;
                    sprSchICDS_Sheet1.RowCount += 1;
                    i += 1;
                }

                // The totals come from TotalNetAmtDetl in the return, not from summing the grid
                // rows. Only the increase and decrease are shown; the total's net effect is not
                // written anywhere. Conversions.ToString turns the values into text for the boxes.
                txtSchICDSTotal.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.IncreaseInProfit);
                txtSchICDSTotalNegative.Text = Conversions.ToString(ITR3.ScheduleICDS.TotalNetAmtDetl.DecreaseInProfit);
            }
        }

        /// <summary>
        /// Lists each assessment-year deduction item under 10AA in sprSch10AA_Sheet1 and shows the
        /// return's total. It then calls the sheet's change handler so it runs after the import.
        /// </summary>
        private void ImportSchedule10AA(ref BriteRex.API21.ITR3U_24MainJson.ITRJSon.ITR3JSon ITR3)
        {
            // Null locals stand in for the event arguments when the change handler is invoked
            // directly below.
            System.EventArgs e = null;
            object sender = null;
            if (ITR3.Schedule10AA is not null)
            {
                // Here the shared cursor is reset only when Schedule10AA exists, so rows start at
                // 0.
                i = 0;
                if (ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy is not null)
                {
                    foreach (var item in ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.Undertaking.DedFromUndertakingWithAy)
                    {
                        // The sheet grows just before the cursor reaches the last row, keeping one
                        // empty row below the data. With RowCount 3, items go into rows 0 and 1
                        // unchanged. At i = 2, RowCount becomes 4 before row 2 is written, leaving
                        // row 3 empty.
                        if (i >= sprSch10AA_Sheet1.RowCount - 1)
                        {
                            sprSch10AA_Sheet1.RowCount += 1;
                        }

                        // Column 0 takes the assessment-year text and column 1 the deduction
                        // amount for that year.
                        sprSch10AA_Sheet1.Cells[i, 0].Text = item.AssmtYrUnit;
                        sprSch10AA_Sheet1.Cells[i, 1].Value = item.DedUs10Sub;
                        i += 1;
                    }
                }

                // The total is read from TotalDedUs10Sub in the return rather than added up from
                // the rows above.
                txtTotalSch10AA.Text = Conversions.ToString(ITR3.Schedule10AA.DeductSEZ.DedUs10Detail.TotalDedUs10Sub);
            }

            // Called whether or not Schedule10AA was present, so the handler runs after every
            // import with a null sender and null arguments.
            sprSch10AA_Change(sender, null);
        }
    }
}
