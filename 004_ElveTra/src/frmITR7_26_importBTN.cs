/*
 * Copies the capital-gains section of an already-parsed ITR7 return into the form's text box and
 * spreadsheet grids. ImportScheduleCG is the only method. It passes the short-term and long-term
 * sections to ImportSTCG and ImportLTCG, then fills four deduction-claim grids, a loss set-off
 * grid and a grid of gains split across five date ranges. Null checks at several levels skip whole
 * sections, and a skipped section leaves its cells as they were. After the grids are filled, it
 * calls two deduction-grid change handlers and then CalculateTotalCG, so all of them see the
 * imported values.
 */
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;

namespace ElveTra
{
    public partial class frmITR7_26 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Works in a fixed order: sub-imports, the total text box, deduction grids, set-off grid,
        /// date-range grid, and then the total calculation. The parameter is passed by ref and
        /// handed on by ref to ImportSTCG and ImportLTCG; this method itself only reads it.
        /// ITR7.ScheduleCG is dereferenced without a check, so it must be non-null. No grid is
        /// cleared first, so a cell whose source is null or not a date keeps whatever text it
        /// already had.
        /// </summary>
        private void ImportScheduleCG(ref BriteRex.API21.ITR7_26MainJson.ITR7Json ITR7)
        {
            if (!Information.IsNothing(ITR7.ScheduleCG.ShortTermCapGain))
            {
                ImportSTCG(ref ITR7);
            }
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain))
            {
                ImportLTCG(ref ITR7);
            }
            // The total is shown as supplied in the JSON rather than summed from the grids;
            // Conversions.ToString formats it by Visual Basic conversion rules.
            txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);
            // rCnt is the target row in whichever deduction grid is being filled. It is reset to 0
            // before each grid and goes up once per claim, so claims land in rows 0, 1, 2 and so
            // on in list order.
            short rCnt = 0;
            rCnt = 0;
            // All four deduction grids (54D, 54EC, 54G, 54GA) sit inside this check. When
            // DeducClaimInfo is null none of them is touched, yet the two change handlers further
            // down still run.
            if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D))
                {
                    // Each claim fills one row. The Count used in the row-growth test below is the
                    // list's size, which stays fixed for the whole loop.
                    foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54DJson DeducClaim54D in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D)
                    {
                        // The sheet gains one row per claim while the claim count is at least
                        // RowCount - 1. Example: RowCount 1 and three claims gives 1 to 2 (3 >=
                        // 0), 2 to 3 (3 >= 1) and 3 to 4 (3 >= 2). Rows 0 to 2 get data and row 3
                        // stays blank. A sheet that already has Count + 2 rows or more is not
                        // grown.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Count >= checked(sprCGDeduction54D_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54D_Sheet1.RowCount = checked(sprCGDeduction54D_Sheet1.RowCount + 1);
                        }
                        // A date column is written only when IsDate accepts the source value, and
                        // it is then reformatted as day/month/year. An unparsable or missing date
                        // leaves the cell unchanged rather than blank.
                        if (Information.IsDate(DeducClaim54D.DateofAcquisition))
                        {
                            sprCGDeduction54D_Sheet1.Cells[rCnt, 0].Text = Strings.Format(Conversions.ToDate(DeducClaim54D.DateofAcquisition), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[rCnt, 1].Text = Conversions.ToString(DeducClaim54D.CostofNewLandBuilding);
                        if (Information.IsDate(DeducClaim54D.DateofPurchase))
                        {
                            sprCGDeduction54D_Sheet1.Cells[rCnt, 2].Text = Strings.Format(Conversions.ToDate(DeducClaim54D.DateofPurchase), "dd/MM/yyyy");
                        }
                        // Amounts are stored as text from Conversions.ToString, while columns 6
                        // and 7 take AccountNo and IFSC exactly as given.
                        sprCGDeduction54D_Sheet1.Cells[rCnt, 3].Text = Conversions.ToString(DeducClaim54D.AmtDeposited);
                        sprCGDeduction54D_Sheet1.Cells[rCnt, 4].Text = Conversions.ToString(DeducClaim54D.AmtDeducted);
                        if (Information.IsDate(DeducClaim54D.DepositDate))
                        {
                            sprCGDeduction54D_Sheet1.Cells[rCnt, 5].Text = Strings.Format(Conversions.ToDate(DeducClaim54D.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54D_Sheet1.Cells[rCnt, 6].Text = DeducClaim54D.AccountNo;
                        sprCGDeduction54D_Sheet1.Cells[rCnt, 7].Text = DeducClaim54D.IFSC;
                        // The checked cast makes the short counter throw OverflowException past
                        // 32767 rather than wrap to a negative row index.
                        rCnt = checked((short)(rCnt + 1));
                    }
                }
                // The counter is shared between the grids, so it is reset to start the 54EC grid
                // at its own row 0.
                rCnt = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC))
                {
                    foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson DeducClaim54EC in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC)
                    {
                        // Uses the same growth test as the 54D grid, followed by a second test on
                        // rCnt, so one claim can add two rows.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Count >= checked(sprCGDeduction54EC_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54EC_Sheet1.RowCount = checked(sprCGDeduction54EC_Sheet1.RowCount + 1);
                        }
                        // With the first test as it stands, this one fires only when the sheet
                        // starts with zero rows. For the first claim, the first test makes
                        // RowCount 1 and this one makes it 2; after that the first test always
                        // keeps RowCount - 1 above rCnt.
                        if (rCnt >= checked(sprCGDeduction54EC_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54EC_Sheet1.RowCount = checked(sprCGDeduction54EC_Sheet1.RowCount + 1);
                        }
                        if (Information.IsDate(DeducClaim54EC.DateofTransfer))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[rCnt, 0].Text = Strings.Format(Conversions.ToDate(DeducClaim54EC.DateofTransfer), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[rCnt, 1].Text = Conversions.ToString(DeducClaim54EC.AmtDeducted);
                        if (Information.IsDate(DeducClaim54EC.DateofInvestment))
                        {
                            sprCGDeduction54EC_Sheet1.Cells[rCnt, 2].Text = Strings.Format(Conversions.ToDate(DeducClaim54EC.DateofInvestment), "dd/MM/yyyy");
                        }
                        sprCGDeduction54EC_Sheet1.Cells[rCnt, 3].Text = Conversions.ToString(DeducClaim54EC.AmtDeducted);
                        rCnt = checked((short)(rCnt + 1));
                    }
                }
                rCnt = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G))
                {
                    foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson DeducClaim54G in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G)
                    {
                        // The 54G grid repeats the 54EC pattern, with both growth tests before
                        // each claim's row is written.
                        if (ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Count >= checked(sprCGDeduction54G_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54G_Sheet1.RowCount = checked(sprCGDeduction54G_Sheet1.RowCount + 1);
                        }
                        if (rCnt >= checked(sprCGDeduction54G_Sheet1.RowCount - 1))
                        {
                            sprCGDeduction54G_Sheet1.RowCount = checked(sprCGDeduction54G_Sheet1.RowCount + 1);
                        }
                        if (Information.IsDate(DeducClaim54G.DateofTransfer))
                        {
                            sprCGDeduction54G_Sheet1.Cells[rCnt, 0].Text = Strings.Format(Conversions.ToDate(DeducClaim54G.DateofTransfer), "dd/MM/yyyy");
                        }
                        // Column 1 takes CostofNewAsset where the 54D grid takes
                        // CostofNewLandBuilding; the other seven columns line up with the 54D
                        // layout.
                        sprCGDeduction54G_Sheet1.Cells[rCnt, 1].Text = Conversions.ToString(DeducClaim54G.CostofNewAsset);
                        if (Information.IsDate(DeducClaim54G.DateofPurchase))
                        {
                            sprCGDeduction54G_Sheet1.Cells[rCnt, 2].Text = Strings.Format(Conversions.ToDate(DeducClaim54G.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[rCnt, 3].Text = Conversions.ToString(DeducClaim54G.AmtDeposited);
                        sprCGDeduction54G_Sheet1.Cells[rCnt, 4].Text = Conversions.ToString(DeducClaim54G.AmtDeducted);
                        if (Information.IsDate(DeducClaim54G.DepositDate))
                        {
                            sprCGDeduction54G_Sheet1.Cells[rCnt, 5].Text = Strings.Format(Conversions.ToDate(DeducClaim54G.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54G_Sheet1.Cells[rCnt, 6].Text = DeducClaim54G.AccountNo;
                        sprCGDeduction54G_Sheet1.Cells[rCnt, 7].Text = DeducClaim54G.IFSC;
                        rCnt = checked((short)(rCnt + 1));
                    }
                }
                rCnt = 0;
                if (!Information.IsNothing(ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA))
                {
                    // The 54GA list uses the same claim type as 54G, but this grid is never
                    // resized here, so each claim's row must already exist in the sheet.
                    foreach (BriteRex.API21.ITR7_26MainJson.ITR7Json.ScheduleCGJson.DeducClaimInfoJson.DeducClaimDtls54GJson DeducClaim54GA in ITR7.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA)
                    {
                        if (Information.IsDate(DeducClaim54GA.DateofTransfer))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[rCnt, 0].Text = Strings.Format(Conversions.ToDate(DeducClaim54GA.DateofTransfer), "dd/MM/yyyy");
                        }
                        // Amount columns in this grid are set through Value, storing the property
                        // itself instead of the string form that the other grids write through
                        // Text.
                        sprCGDeduction54GA_Sheet1.Cells[rCnt, 1].Value = DeducClaim54GA.CostofNewAsset;
                        if (Information.IsDate(DeducClaim54GA.DateofPurchase))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[rCnt, 2].Text = Strings.Format(Conversions.ToDate(DeducClaim54GA.DateofPurchase), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[rCnt, 3].Value = DeducClaim54GA.AmtDeposited;
                        sprCGDeduction54GA_Sheet1.Cells[rCnt, 4].Value = DeducClaim54GA.AmtDeducted;
                        if (Information.IsDate(DeducClaim54GA.DepositDate))
                        {
                            sprCGDeduction54GA_Sheet1.Cells[rCnt, 5].Text = Strings.Format(Conversions.ToDate(DeducClaim54GA.DepositDate), "dd/MM/yyyy");
                        }
                        sprCGDeduction54GA_Sheet1.Cells[rCnt, 6].Text = DeducClaim54GA.AccountNo;
                        sprCGDeduction54GA_Sheet1.Cells[rCnt, 7].Text = DeducClaim54GA.IFSC;
                        rCnt = checked((short)(rCnt + 1));
                    }
                }
            }
            // Both handlers are called directly with null sender and event arguments, outside the
            // DeducClaimInfo check, so they run even when no claims were imported. Only the 54D
            // and 54EC grids get such a call here; 54G and 54GA do not.
            sprCGDeduction54D_Change(null, null);
            sprCGDeduction54EC_Change(null, null);
            // Set-off grid layout: row 0 takes InLossSetOff, rows 1 to 6 the six gain categories,
            // row 7 TotLossSetOff and row 8 LossRemainSetOff. Columns 3 to 6 hold the four
            // short-term loss kinds, columns 7 and 8 the two long-term kinds, column 2
            // CurrYearIncome and column 9 CurrYrCapGain. InLossSetOff is read without a null
            // check.
            if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses))
            {
                // Current Year's Losses
                sprCGSetOffLOsses_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[0, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[0, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate);

                // Row 1 is guarded, unlike rows 2, 3, 4 and 6. Each gain row leaves untouched the
                // loss column of its own kind (here column 3), and rows 1 to 4 write nothing to
                // the long-term columns 7 and 8.
                if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per))
                {
                    // Income Under Head Cap Gain 
                    sprCGSetOffLOsses_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[1, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain);
                }

                // Income Under Head Cap Gain
                sprCGSetOffLOsses_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome);
                // InStcg30Per, InStcgAppRate, InStcgDTAARate and InLtcgDTAARate are read without a
                // null check. Whenever CurrYrLosses is present they must be too, or a
                // NullReferenceException is thrown at that row. Row 2 skips its own column 4.
                sprCGSetOffLOsses_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[2, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain);

                // Income Under Head Capital Gain
                sprCGSetOffLOsses_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome);
                // Row 3 follows the same pattern and skips column 5, its own rate's column.
                sprCGSetOffLOsses_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[3, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[3, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain);

                // Income In Cap Gain
                sprCGSetOffLOsses_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome);
                // Row 4 skips column 6, completing the short-term rows, each of which leaves one
                // column from 3 to 6 unwritten.
                sprCGSetOffLOsses_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[4, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain);

                if (!Information.IsNothing(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per))
                {
                    // Income In Cap Gain 
                    sprCGSetOffLOsses_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome);
                    // Row 5, the first long-term row, fills all four short-term columns plus
                    // column 8 and skips its own column 7. The guard above leaves row 5 as it was
                    // when InLtcg12_5Per is null.
                    sprCGSetOffLOsses_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate);
                    sprCGSetOffLOsses_Sheet1.Cells[5, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain);
                }

                // Income In Cap Gain
                sprCGSetOffLOsses_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome);
                // Row 6 mirrors row 5: it fills column 7 and skips its own column 8.
                sprCGSetOffLOsses_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[6, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[6, 9].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain);

                // Total Losses Off
                sprCGSetOffLOsses_Sheet1.Cells[7, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per);
                // Row 7 takes TotLossSetOff across all six loss columns. Columns 2 and 9 of rows 7
                // and 8 are not written.
                sprCGSetOffLOsses_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[7, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[7, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate);

                // Loss To Be Carry Forword
                sprCGSetOffLOsses_Sheet1.Cells[8, 3].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per);
                // Row 8 takes LossRemainSetOff in the same six columns and, like rows 0 and 7, has
                // no null guard of its own under CurrYrLosses.
                sprCGSetOffLOsses_Sheet1.Cells[8, 4].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 5].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 6].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate);
                sprCGSetOffLOsses_Sheet1.Cells[8, 7].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per);
                sprCGSetOffLOsses_Sheet1.Cells[8, 8].Text = Conversions.ToString(ITR7.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate);
            }
            // Fills sprSetOffCY with one row per gain category and one column per date bucket,
            // with columns 1 to 5 following DateRange from Upto15Of6 to Up16Of3To31Of3; column 0
            // is never written. Each category row is guarded, but its DateRange is read directly,
            // so it must be non-null whenever the category is present.
            if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per))
                {
                    // Rows 0 to 5 follow the same category order as rows 1 to 6 of the set-off
                    // grid, shifted up by one: 20Per, 30Per, AppRate, DTAARate, 12_5Per, then
                    // long-term DTAARate.
                    sprSetOffCY_Sheet1.Cells[0, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[0, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[0, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[0, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[0, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per))
                {
                    sprSetOffCY_Sheet1.Cells[1, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[1, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[1, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate))
                {
                    sprSetOffCY_Sheet1.Cells[2, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[2, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[2, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate))
                {
                    sprSetOffCY_Sheet1.Cells[3, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[3, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[3, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per))
                {
                    sprSetOffCY_Sheet1.Cells[4, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[4, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[4, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[4, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate))
                {
                    sprSetOffCY_Sheet1.Cells[5, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[5, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[5, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3);
                }
                if (!Information.IsNothing(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per))
                {
                    // Row 6 takes VDATrnsfGainsUnder30Per, which has no matching row in the
                    // set-off grid.
                    sprSetOffCY_Sheet1.Cells[6, 1].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6);
                    sprSetOffCY_Sheet1.Cells[6, 2].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9);
                    sprSetOffCY_Sheet1.Cells[6, 3].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12);
                    sprSetOffCY_Sheet1.Cells[6, 4].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3);
                    sprSetOffCY_Sheet1.Cells[6, 5].Text = Conversions.ToString(ITR7.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3);
                }
            }
            // Runs only after every text box and grid above, including those filled by ImportSTCG
            // and ImportLTCG, has been written.
            CalculateTotalCG();
        }
    }
}
