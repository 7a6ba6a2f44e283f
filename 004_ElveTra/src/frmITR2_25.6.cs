/*
 * Builds the capital-gains part of the ITR2 object, plus its Schedule112A and Schedule115AD, by
 * copying figures from the form's sheets, text boxes and the dtLTCG_Improve table. Sheet values
 * come from fixed rows and columns and are parsed with Val, and amounts are rounded to whole
 * numbers. Short-term gains are filled first, then long-term gains, overall totals, deduction
 * claims, loss set-off, the date-range split and the share schedules. Child rows on side sheets
 * are tied to a sale column by a key cell holding that column's index minus 3.
 */
using System;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Reads only and computes no totals itself. TotalSTCG, TotalLTCG, the DTAA totals and the
        /// 112A and 115AD sums are copied from text boxes exactly as they stand at call time, so
        /// the output matches the sheets only if those boxes were filled first. ITR2 is passed by
        /// ref and its members are assigned in place, so the caller's object receives the new
        /// schedule.
        /// </summary>
        private void GenerateScheduleCGFor23(ref BriteRex.API21.ITR2_25MainJson.ITRJson.ITR2Json ITR2)
        {
            // Replacing ScheduleCGFor23 outright means nothing from an earlier call survives.
            // Optional parts such as SaleofLandBuild, UnutilizedCg, NRICgDTAA,
            // CapitalLossBuyBackShares and DeducClaimInfo stay at their defaults unless their own
            // condition below creates them.
            ITR2.ScheduleCGFor23 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json();
            // The short-term container is always created, so every short-term section below writes
            // into it even when all of its source cells are blank.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json();

            // On the single-column summary sheets (sprSTCG, sprLTCG), column 4 holds the figures
            // of the _BE objects and of every computed result row. Column 5 holds the matching
            // inputs for the objects without that suffix. Several result fields of those
            // unsuffixed objects are therefore still read from column i, each on its own row.
            int i = 4;//for col count

            // The land section exists only when the first property column (4) has a nonzero value
            // in row 4 or row 9, the rows that feed FullConsideration50C and TotalDedn. The single
            // | evaluates both tests. If column 4 is zero in both rows, the later property columns
            // are not read at all.
            if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, 4].Value) != 0 | Conversion.Val(sprSTCGLand_Sheet1.Cells[9, 4].Value) != 0)//Profit from Sale of Land or Building
            {
                // The detail list is created before the column walk, so it exists, possibly empty,
                // whenever the first column passes the gate.
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                // Walks every property column from 4 to the last; each column is one sale.
                // Convert.ToInt16 limits the count to 32767 and throws OverflowException beyond
                // it. With four or fewer columns, k is below 4 and the loop does not run, which
                // leaves an empty detail list.
                for (short k = Convert.ToInt16(sprSTCGLand_Sheet1.ColumnCount - 1), l = 4; l <= k; l += 1)
                {
                    // Each column is kept when row 4 or row 9 differs from 0. Unlike the gate
                    // above, this compares the raw cell objects through VB late-bound rules, with
                    // binary string comparison, rather than through Val.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[4, l].Value, 0, false), Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[9, l].Value, 0, false))))
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuildDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        // A date is written only when the text parses as a date; otherwise
                        // DateofPurchase stays unset. IsDate and ToDate parse with the current
                        // culture, so a day-month text can be read month-first on a machine set
                        // differently. The output is always rendered as yyyy-MM-dd.
                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[14, l].Text))
                        {
                            SaleofLandBuildDtls.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, l].Text), "yyyy-MM-dd");
                        }
                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[15, l].Text))
                        {
                            SaleofLandBuildDtls.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, l].Text), "yyyy-MM-dd");
                        }

                        // Amounts are parsed with Val and rounded by Math.Round, which rounds
                        // halves to the even neighbour: 1250.5 becomes 1250 and 1251.5 becomes
                        // 1252. The cast to long then drops the zero fraction. Rows 5 and 13 of
                        // the column are not read in this block.
                        SaleofLandBuildDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, l].Value));
                        SaleofLandBuildDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, l].Value));
                        // FullConsideration50C comes from row 4, the same row the gates test. Rows
                        // 6 to 9 hold acquisition, improvement and transfer costs and their total,
                        // and rows 10 to 12 hold the balance, the 54B deduction and the gain.
                        SaleofLandBuildDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, l].Value));
                        SaleofLandBuildDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, l].Value));
                        SaleofLandBuildDtls.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, l].Value));
                        SaleofLandBuildDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, l].Value));
                        SaleofLandBuildDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, l].Value));
                        SaleofLandBuildDtls.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, l].Value));
                        SaleofLandBuildDtls.DeductionUs54B = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, l].Value));
                        SaleofLandBuildDtls.STCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, l].Value));

                        // Buyers live on a separate sheet shared by all sale columns. Whenever
                        // that sheet has any rows, every sale gets a TrnsfImmblPrprty list, which
                        // stays empty if no buyer row points at this column.
                        if (sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            SaleofLandBuildDtls.TrnsfImmblPrprty = new BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            // Reads rows 0 to NonEmptyRowCount−1, treating the count as the number
                            // of leading rows to scan. The whole buyer sheet is rescanned for each
                            // sale column, so the work grows with sales times buyers.
                            for (short l1 = Convert.ToInt16(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1), m = 0; m <= l1; m += 1)
                            {
                                //buyer col 0 stores column of asset in its excel sheet
                                if (Operators.ConditionalCompareObjectEqual(sprSTCGBuyer_Sheet1.Cells[m, 0].Value, l - 3, false))
                                {
                                    // A buyer row belongs to this sale when its column 0 equals l
                                    // − 3: property column 4 is asset 1 and column 6 is asset 3.
                                    // The match uses VB object equality on the raw cell value, not
                                    // Val as on the long-term sheet.
                                    BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprSTCGBuyer_Sheet1.Cells[m, 1].Text;
                                    // PAN is sent only when the text is exactly 10 characters
                                    // long. Len of a blank cell is 0, so a missing or wrong-length
                                    // PAN leaves PANofBuyer unset rather than sending partial
                                    // text.
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[m, 2].Text) == 10)
                                    {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprSTCGBuyer_Sheet1.Cells[m, 2].Text;
                                    }
                                    // Aadhaar follows the same rule with a length of exactly 12.
                                    // Only the length is checked, not the characters.
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[m, 3].Text) == 12)
                                    {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprSTCGBuyer_Sheet1.Cells[m, 3].Text;
                                    }
                                    // The share is rounded to two decimal places and kept with its
                                    // fraction, for example 33.333 becomes 33.33.
                                    TrnsfImmblPrprtyDtls.PercentageShare = Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[m, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[m, 5].Value));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprSTCGBuyer_Sheet1.Cells[m, 6].Text;
                                    // PinCode is parsed from the display text. Val skips embedded
                                    // blanks, so '560 001' becomes 560001, and text with no
                                    // leading digits becomes 0.
                                    TrnsfImmblPrprtyDtls.PinCode = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[m, 7].Text));
                                    TrnsfImmblPrprtyDtls.StateCode = ElveTra.TPITRMod1.EncodeState(sprSTCGBuyer_Sheet1.Cells[m, 8].Text);
                                    // CountryCode is set to 91 for every state text except the
                                    // exact, case-sensitive 'FOREIGN', which leaves it unset.
                                    // 'Foreign' in mixed case still gets 91.
                                    if (!Equals(sprSTCGBuyer_Sheet1.Cells[m, 8].Text, "FOREIGN"))
                                    {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }
                                    SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }
                        }
                        // The sale entry is added after its buyers are attached, so each entry in
                        // SaleofLandBuildDtls carries the buyer rows that matched its column.
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                    }
                }
            }


            // The equity list always holds exactly one entry built from the summary sheet. It is
            // created even when every cell is blank, and then carries zeros.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson>();
            BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson EquityMFonSTT1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson();
            // Each half gets its own DeductSec48 object; the two halves never share one.
            EquityMFonSTT1.EquityMFonSTTDtls_BE = new BriteRex.API21.ITR2_25MainJson.ITRJson.EquityOrUnitSec94TypeMFonSTTJson();
            EquityMFonSTT1.EquityMFonSTTDtls_BE.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            // The _BE half reads column i: rows 4 to 7 form DeductSec48, row 2 is the
            // consideration, and rows 8 to 10 are the balance, loss and gain. Row 3 is not read.
            EquityMFonSTT1.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, i].Value));

            EquityMFonSTT1.EquityMFonSTTDtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, i].Value));
            EquityMFonSTT1.EquityMFonSTTDtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, i].Value));

            // The unsuffixed half reads the same rows from column 5.
            EquityMFonSTT1.EquityMFonSTTDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.EquityOrUnitSec94TypeMFonSTTJson();
            EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, 5].Value));

            EquityMFonSTT1.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, 5].Value));
            EquityMFonSTT1.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, 5].Value));

            // The total adds the two unrounded row-10 values and rounds once, so it can differ
            // from the sum of the rounded halves. For example, 100.4 and 200.4 give halves of 100
            // and 200 but a total of 301.
            EquityMFonSTT1.TotalCapGainonassets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, 4].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[10, 5].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Add(EquityMFonSTT1);

            // Row 1 of column i carries the section choice as display text. Only the exact text
            // compared here yields 5AD1biip; any other text, including a blank cell, gives 1A.
            if (Equals(sprSTCG_Sheet1.Cells[1, i].Text,
                    "115AD(1)(b)(ii) (For foreign Institutional Investor)"))
            {
                EquityMFonSTT1.MFSectionCode = "5AD1biip";
            }
            else
            {
                EquityMFonSTT1.MFSectionCode = "1A";
            }

            #region NRISecur115AD

            // NRI transaction figures come from rows 12 to 15 of column i. No column-5 counterpart
            // is read.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.NRITransacSec48DtlJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, i].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[14, i].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, i].Value));

            // The 115AD block reads rows 18 to 22 for the consideration figures, 24 to 27 for
            // DeductSec48 and 28 to 30 for the results, all from column i. Row 23 sits between the
            // groups and is not read.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD = new BriteRex.API21.ITR2_25MainJson.ITRJson.EquityOrUnitSec94TypeJson();

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[20, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[28, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8 =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[29, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, i].Value));

            #endregion

            // Other Assets p-s-115ad
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets = new BriteRex.API21.ITR2_25MainJson.ITRJson.EquityOrUnitSec94TypeJson();

            // The other-assets block follows the 115AD layout 15 rows lower (33 to 37, then 39 to
            // 44), but its gain comes from row 47. Rows 38, 45 and 46 are not read.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[35, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[43, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8 =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[44, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, i].Value));

            // Maps the row-48 answer to a one-letter flag. Matching is exact and case-sensitive:
            // 'Yes' gives Y, 'NO' or 'No' give N, and everything else, including 'yes', 'NA' or a
            // blank, gives X.
            switch (sprSTCG_Sheet1.Cells[48, i].Text)
            {
                case "Yes":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "Y";
                    break;
                case "NO":
                case "No":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "N";
                    break;
                case "NA":
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";//NOT APPLICABLE
                    break;
                default:
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X"; //NOT APPLICABLE
                    break;
            }

            // In C#, | binds tighter than &&, so this reads as: rows exist AND (row 0 column 3 > 0
            // OR row 0 column 4 > 0). Only the first row decides; when both of its amounts are
            // zero, later rows are ignored even if they hold amounts. The flag set above plays no
            // part here.
            if (sprSTCG1_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprSTCG1_Sheet1.Cells[0, 3].Value) > 0 | Conversion.Val(sprSTCG1_Sheet1.Cells[0, 4].Value) > 0)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg = new BriteRex.API21.ITR2_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson>();
                // Once the gate passes, every leading row is copied without a check of its own, so
                // a row of zeros inside the range is still sent.
                for (short k = Convert.ToInt16(sprSTCG1_Sheet1.NonEmptyRowCount - 1), l = 0; l <= k; l += 1)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson objOffAgainstSTCG1a = new BriteRex.API21.ITR2_25MainJson.ITRJson.UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson();
                    // The year of transfer and the section claimed are copied as display text,
                    // including any blank.
                    objOffAgainstSTCG1a.PrvYrInWhichAsstTrnsfrd = sprSTCG1_Sheet1.Cells[l, 0].Text;
                    objOffAgainstSTCG1a.SectionClmd = sprSTCG1_Sheet1.Cells[l, 1].Text;
                    // Only the first four characters of the acquisition-year text are kept, so
                    // '2021-22' becomes '2021'. Shorter text is kept whole.
                    objOffAgainstSTCG1a.YrInWhichAssetAcq = Strings.Left(sprSTCG1_Sheet1.Cells[l, 2].Text, 4);
                    objOffAgainstSTCG1a.AmtUtilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[l, 3].Value));
                    objOffAgainstSTCG1a.AmtUnutilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[l, 4].Value));
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(objOffAgainstSTCG1a);
                }
            }

            // Deemed short-term amounts sit in rows 50 and 51, and the pass-through figures below
            // in rows 52 to 56, all from column i.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[51, i].Value));
            //PASS THROUGH INCOME IN NATURE OF STC
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[52, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[53, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, i].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[56, i].Value));

            //NRI DTAA

            if (sprSTCG2_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotalSTCGDTAA.Text) > 0)
            {
                // The DTAA list is built only when the treaty sheet has rows and the total text
                // box holds a number above zero; the single & evaluates both sides. With a zero
                // total, any rows on the sheet are ignored.
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA =
                    new BriteRex.API21.ITR2_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls =
                    new System.Collections.Generic.List<
                        BriteRex.API21.ITR2_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson
                    >();
                // Every leading row is sent, including one whose amount is zero, because no
                // per-row test is made here. The long-term DTAA loop further down does filter its
                // rows.
                for (short k = Convert.ToInt16(sprSTCG2_Sheet1.NonEmptyRowCount - 1), l = 0;
                     l <= k;
                     l += 1)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson NRIDTAADtlsSTCG_pq_DTAA =
                        new BriteRex.API21.ITR2_25MainJson.ITRJson.NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson();

                    // The treaty amount is parsed with Val and rounded. Item number, country name,
                    // country code and article are copied as displayed.
                    NRIDTAADtlsSTCG_pq_DTAA.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[l, 0].Value));
                    NRIDTAADtlsSTCG_pq_DTAA.ItemNoincl = sprSTCG2_Sheet1.Cells[l, 1].Text;
                    NRIDTAADtlsSTCG_pq_DTAA.CountryName = sprSTCG2_Sheet1.Cells[l, 2].Text;
                    NRIDTAADtlsSTCG_pq_DTAA.CountryCodeExcludingIndia = sprSTCG2_Sheet1.Cells[l, 3].Text;
                    NRIDTAADtlsSTCG_pq_DTAA.DTAAarticle = sprSTCG2_Sheet1.Cells[l, 4].Text;
                    // Rates are rounded to two places and then narrowed to float. The long-term
                    // DTAA block keeps the rounded doubles instead.
                    NRIDTAADtlsSTCG_pq_DTAA.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[l, 5].Value), 2);

                    // The residency-certificate flag is the first character of column 6 ('Yes'
                    // gives Y, 'No' gives N), but only when the country-code cell in column 3 is
                    // filled. With no country code, the flag is the empty string whatever column 6
                    // says.
                    if (!Equals(sprSTCG2_Sheet1.Cells[l, 3].Text, ""))
                    {
                        NRIDTAADtlsSTCG_pq_DTAA.TaxRescertifiedFlag = Strings.Left(sprSTCG2_Sheet1.Cells[l, 6].Text, 1);
                    }
                    else
                    {
                        NRIDTAADtlsSTCG_pq_DTAA.TaxRescertifiedFlag = "";
                    }

                    NRIDTAADtlsSTCG_pq_DTAA.SecITAct = sprSTCG2_Sheet1.Cells[l, 7].Text;
                    NRIDTAADtlsSTCG_pq_DTAA.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[l, 8].Value), 2);
                    NRIDTAADtlsSTCG_pq_DTAA.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[l, 9].Value), 2);

                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtlsSTCG_pq_DTAA);
                }
            }

            // These totals are read from text boxes, not summed from the rows above. Val stops at
            // the first character it cannot read, so a box showing '1,200' would yield 1; the
            // boxes need plain digits.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));
            //NRI DTAA

            if (Conversion.Val(txtDividend22f.Text) > 0)//58+59,60,61.Shares of a company not being a company in which public are substantially interested
            {
                // The buyback-loss block depends only on txtDividend22f holding a positive number,
                // and the long-term buyback block uses the same test.
                // TotalCapitalLossBuyBackShares comes from row 58.
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[58, i].Value));
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson>();
                // j walks rows 59, 60 and 61, one entry per row, and each row has its own rate
                // code.
                int j = 59;
                do
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson objCapitalLossBuyBackSharesDtlsDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson();
                    // A row's Rate and Amount are set only when its value is zero or negative. For
                    // example, row 59 = −500 gives Rate STL20 and Amount −500, and row 59 = 0
                    // gives STL20 with 0.
                    if (j == 59 && Conversion.Val(sprSTCG_Sheet1.Cells[59, i].Value) <= 0)
                    {
                        objCapitalLossBuyBackSharesDtlsDtls.Rate = "STL20";
                        objCapitalLossBuyBackSharesDtlsDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[59, i].Value));
                    }
                    if (j == 60 && Conversion.Val(sprSTCG_Sheet1.Cells[60, i].Value) <= 0)
                    {
                        objCapitalLossBuyBackSharesDtlsDtls.Rate = "STL30";
                        objCapitalLossBuyBackSharesDtlsDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[60, i].Value));
                    }
                    if (j == 61 && Conversion.Val(sprSTCG_Sheet1.Cells[61, i].Value) <= 0)
                    {
                        objCapitalLossBuyBackSharesDtlsDtls.Rate = "STLAR";
                        objCapitalLossBuyBackSharesDtlsDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[61, i].Value));
                    }
                    // An entry is added on every pass, so the list always has three entries. A row
                    // with a positive value still adds one whose Rate and Amount were never set.
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(objCapitalLossBuyBackSharesDtlsDtls);
                    j++;
                }
                while (j <= 61);
            }
            // TotalSTCG is copied from txtTotalCGSTCG, not computed from the parts written above.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG = (long)Math.Round(Conversion.Val(txtTotalCGSTCG.Text));

            // The long-term container is always created. Its land section below is conditional,
            // while most of the other long-term sections are written unconditionally.
            ITR2.ScheduleCGFor23.LongTermCapGain23 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json();

            #region "Long term capital gain-21"

            #region "Profit from sale of house or plot or land"

            // This is the same gate as on the short-term side, but the long-term land sheet holds
            // TotalDedn in row 10, so rows 4 and 10 of column 4 are tested.
            if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, 4].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, 4].Value, 0, false))))
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                // These hold running totals of improvement cost and its indexed amount. They are
                // reset at the start of every column, so each sale totals only its own
                // improvements.
                double sumImproveCost = 0;
                double sumImproveCostIndex = 0;
                for (short I = Convert.ToInt16(sprLTCGLand_Sheet1.ColumnCount - 1), j = 4; j <= I; j += 1)
                {
                    sumImproveCost = 0;
                    sumImproveCostIndex = 0;
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, j].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, j].Value, 0, false))))
                    {
                        // One detail object is made per kept column, filled from rows 2 to 4, 6
                        // and 7, 9 to 16, 18 to 20 and 22 and 23 of that column.
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuildDtlsLTCG = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        SaleofLandBuildDtlsLTCG.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, j].Value));
                        SaleofLandBuildDtlsLTCG.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, j].Value));
                        SaleofLandBuildDtlsLTCG.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, j].Value));
                        SaleofLandBuildDtlsLTCG.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, j].Value));
                        // AquisitCostIndex comes from row 7. Rows 5 and 8 are not read;
                        // improvement costs come from the dtLTCG_Improve table instead.
                        SaleofLandBuildDtlsLTCG.AquisitCostIndex = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, j].Value));
                        // A CostOfImprovements object is attached to every sale even when no
                        // improvement row matches, giving an empty list and zero totals.
                        SaleofLandBuildDtlsLTCG.CostOfImprovements = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                        // sNo numbers the matched improvements 1, 2, 3 within this sale only,
                        // independent of where they sit in the table.
                        short sNo = 1;
                        SaleofLandBuildDtlsLTCG.CostOfImprovements.CostOfImprovementsDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                        // Scans all rows of dtLTCG_Improve for each sale. An empty table gives a
                        // bound of −1 and no iterations.
                        for (short ImpRows = Convert.ToInt16(dtLTCG_Improve.Rows.Count - 1), aQ = 0; aQ <= ImpRows; aQ += 1)
                        {
                            // col1 holds the asset number (column − 3). ToString on a DBNull cell
                            // gives an empty string, which Val reads as 0, so such rows never
                            // match because asset numbers start at 1.
                            if (Conversion.Val(dtLTCG_Improve.Rows[aQ]["col1"].ToString()) == j - 3)
                            {
                                BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson objCostOfImprovements = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                objCostOfImprovements.slno = sNo;
                                objCostOfImprovements.ImproveCost = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[aQ]["col2"].ToString()));
                                // The totals add the unrounded table values, while each listed
                                // item is rounded on its own.
                                sumImproveCost = sumImproveCost + Conversion.Val(dtLTCG_Improve.Rows[aQ]["col2"].ToString());
                                sumImproveCostIndex = sumImproveCostIndex + Conversion.Val(dtLTCG_Improve.Rows[aQ]["col4"].ToString());
                                // The improvement date is copied as the table's text, with no
                                // parsing or yyyy-MM-dd reformatting like the purchase and sale
                                // dates get.
                                objCostOfImprovements.ImproveDate = dtLTCG_Improve.Rows[aQ]["col3"].ToString();
                                objCostOfImprovements.CostOfImpIndex = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[aQ]["col4"].ToString()));
                                SaleofLandBuildDtlsLTCG.CostOfImprovements.CostOfImprovementsDtls.Add(objCostOfImprovements);
                                sNo = (short)(sNo + 1);
                            }
                        }
                        // Rounding each sum once means a total can differ from the sum of the
                        // listed items. Two improvements of 100.4 show as 100 each, but
                        // TotalImprovecost is round(200.8) = 201.
                        SaleofLandBuildDtlsLTCG.CostOfImprovements.TotalImprovecost = (long)Math.Round(sumImproveCost);
                        SaleofLandBuildDtlsLTCG.CostOfImprovements.TotalindexImprovecost = (long)Math.Round(sumImproveCostIndex);
                        SaleofLandBuildDtlsLTCG.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, j].Value));
                        SaleofLandBuildDtlsLTCG.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, j].Value));
                        // The ForEiB variants sit in rows 11 and 13, interleaved with TotalDedn in
                        // row 10 and Balance in row 12.
                        SaleofLandBuildDtlsLTCG.TotalDednForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, j].Value));
                        SaleofLandBuildDtlsLTCG.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, j].Value));
                        SaleofLandBuildDtlsLTCG.BalanceForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, j].Value));

                        //deductions Us54 and 54B
                        SaleofLandBuildDtlsLTCG.ExemptionOrDednUs54 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson();
                        SaleofLandBuildDtlsLTCG.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson>();
                        // Exemption rows on sprLTCGDeduct1 are matched to the sale the same way:
                        // column 0, read with Val, must equal j − 3. Each matched row supplies the
                        // section-code text and the amount. An empty list is attached when none
                        // match.
                        for (short dnRow = Convert.ToInt16(sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1), aQ = 0; aQ <= dnRow; aQ += 1)
                        {
                            if (Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[aQ, 0].Value) == j - 3)
                            {
                                BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson objDeduction = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson();
                                objDeduction.ExemptionSecCode = sprLTCGDeduct1_Sheet1.Cells[aQ, 1].Text;
                                objDeduction.ExemptionAmount = (long)Math.Round(Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[aQ, 2].Value));
                                SaleofLandBuildDtlsLTCG.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(objDeduction);
                            }
                        }
                        // ExemptionGrandTotal is taken from row 14 of the land sheet, not added up
                        // from the matched exemption rows.
                        SaleofLandBuildDtlsLTCG.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[14, j].Value));
                        SaleofLandBuildDtlsLTCG.LTCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, j].Value));
                        //asset's buyer
                        if (sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            // Created for each sale whenever the long-term buyer sheet has any
                            // rows, and left empty when no buyer row names this sale.
                            SaleofLandBuildDtlsLTCG.TrnsfImmblPrprty = new BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson();
                            SaleofLandBuildDtlsLTCG.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (short l1 = Convert.ToInt16(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1), m = 0; m <= l1; m += 1)
                            {
                                // Here the asset number is read with Val before comparing, so a
                                // numeric 3 and text beginning with 3 both count as asset 3.
                                if (Conversion.Val(sprLTCGBuyer_Sheet1.Cells[m, 0].Value) == j - 3)
                                {
                                    BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();

                                    TrnsfImmblPrprtyDtls.NameOfBuyer = sprLTCGBuyer_Sheet1.Cells[m, 1].Text;

                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[m, 2].Text) == 10)
                                    {
                                        TrnsfImmblPrprtyDtls.PANofBuyer = sprLTCGBuyer_Sheet1.Cells[m, 2].Text;
                                    }
                                    if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[m, 3].Text) == 12)
                                    {
                                        TrnsfImmblPrprtyDtls.AaadhaarOfBuyer = sprLTCGBuyer_Sheet1.Cells[m, 3].Text;
                                    }
                                    // Percentage, amount, address, PIN and state follow the same
                                    // handling as on the short-term buyer sheet.
                                    TrnsfImmblPrprtyDtls.PercentageShare = Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[m, 4].Value), 2);
                                    TrnsfImmblPrprtyDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[m, 5].Value));
                                    TrnsfImmblPrprtyDtls.AddressOfProperty = sprLTCGBuyer_Sheet1.Cells[m, 6].Text;
                                    TrnsfImmblPrprtyDtls.PinCode = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[m, 7].Text));
                                    TrnsfImmblPrprtyDtls.StateCode = ElveTra.TPITRMod1.EncodeState(sprLTCGBuyer_Sheet1.Cells[m, 8].Text);
                                    // Only the exact text 'FOREIGN' leaves CountryCode unset here
                                    // too.
                                    if (!Equals(sprLTCGBuyer_Sheet1.Cells[m, 8].Text, "FOREIGN"))
                                    {
                                        TrnsfImmblPrprtyDtls.CountryCode = "91";
                                    }
                                    SaleofLandBuildDtlsLTCG.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtls);
                                }
                            }
                        }
                        // LTCGonImmvblPrprtyBE comes from row 16 and the three section 112(1) tax
                        // figures from rows 18 to 20. Rows 17 and 21 are not read.
                        SaleofLandBuildDtlsLTCG.LTCGonImmvblPrprtyBE = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, j].Value));
                        SaleofLandBuildDtlsLTCG.TaxSec1121aiiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[18, j].Value));
                        SaleofLandBuildDtlsLTCG.TaxSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[19, j].Value));
                        SaleofLandBuildDtlsLTCG.ExcessAmtSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[20, j].Value));

                        // Purchase and sale dates sit in rows 22 and 23, below the amounts. They
                        // follow the same culture-dependent parse and yyyy-MM-dd output as on the
                        // short-term sheet.
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, j].Text))
                        {
                            SaleofLandBuildDtlsLTCG.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, j].Text), "yyyy-MM-dd");
                        }
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, j].Text))
                        {
                            SaleofLandBuildDtlsLTCG.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, j].Text), "yyyy-MM-dd");
                        }

                        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtlsLTCG);
                    }
                }//loop for columns
                // The four land totals come from text boxes and are written only inside the gate.
                // When column 4 shows no sale, the land section and its totals are both absent.
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprty = (long)Math.Round(Conversion.Val(txtTotalLTCGImmblPrprty.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprtyBE = (long)Math.Round(Conversion.Val(txtTotalBefore23July.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprtyAE = (long)Math.Round(Conversion.Val(txtTotalAfter23July.Text));
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalExcessTax = (long)Math.Round(Conversion.Val(txtTotalExcessTax.Text));
            }

            #endregion
            #region "Profit from sale of bonds (other than 'Bond or Debenture' in column "Q" ) or debentures  not being a bond or debenture ,deemed to be short term capital asset u/s 50AA"

            // Bond figures are always written from column i: consideration in row 1, DeductSec48
            // in rows 3 to 6, then balance, 54F deduction and gain in rows 7 to 9. Row 2 is not
            // read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[6, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[8, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, i].Value));
            #endregion
            #region "Profit on sale of property other than capital asset  Section 112 row#22"

            // The Proviso112Applicable list always gets exactly one entry, with its section code
            // fixed to 22.
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson>();

            BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson Proviso112Applicable1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson();

            Proviso112Applicable1.Proviso112SectionCode = "22";
            // CapgainonAssets at the entry level comes from row 23, separate from the row-24 and
            // row-25 gains of its two halves.
            Proviso112Applicable1.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, i].Value)); ;

            // The _BE half uses a type with indexed and excess variants. The indexed acquisition
            // cost (row 13) comes before the plain cost (row 14), and the indexed improvement (row
            // 15) before the plain one (row 16). It then reads rows 17 to 22, 24 and 26 to 29 of
            // column i; row 25 belongs to the other half.
            Proviso112Applicable1.Proviso112Applicabledtls_BE = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112_BEJson();
            Proviso112Applicable1.Proviso112Applicabledtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, i].Value)); ;
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48_1121_BEJson();
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[15, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.BalanceCGForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[21, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.Tax_S1121_20 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[27, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.Tax_S1121P_10 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[28, i].Value));
            Proviso112Applicable1.Proviso112Applicabledtls_BE.ExcessTax = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[29, i].Value));

            // The unsuffixed half reads only the plain figures from column 5, in rows 11, 14, 16,
            // 17, 18, 20 and 22, skipping the indexed and excess rows.
            Proviso112Applicable1.Proviso112Applicabledtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            Proviso112Applicable1.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            Proviso112Applicable1.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, 5].Value));
            Proviso112Applicable1.Proviso112Applicabledtls.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, 5].Value));
            // Its gain is the exception: it comes from row 25 of column i, not column 5, following
            // the layout where result rows sit in column 4.
            Proviso112Applicable1.Proviso112Applicabledtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[25, i].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.Add(Proviso112Applicable1);
            #endregion
            #region "Profit on sale of property being long term capital gain from one or more share in a company or one or more unit of specified fund"

            // The 115ACA proviso is a single object with section code 5ACA1b. Its entry-level gain
            // is row 39 of column i.
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112Applicable_115ACAJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112SectionCode =
                "5ACA1b";
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[39, i].Value));

            // The _BE half reads rows 31 and 33 to 38 plus its gain in row 40, all from column i.
            // Row 32 is not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[33, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[35, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[37, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls_BE.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[40, i].Value));

            // The unsuffixed half repeats rows 31 and 33 to 38 from column 5, while its gain comes
            // from row 41 of column i.
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[33, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[35, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[37, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable_115ACA.Proviso112Applicabledtls.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[41, i].Value));
            #endregion
            #region "Profit on sale of equity share in a company,unit of equity oriented fund, unit of business trust"
            // Equity share figures under 112A read rows 53 and 55 to 62 of column i. BalanceCG in
            // row 53 has its TransferBE and TransferAE parts in rows 55 and 56, followed by the
            // 54F deduction (rows 57 to 59) and the gain (rows 60 to 62). Row 54 is not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[55, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCGTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[56, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[57, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[58, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54FAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, i].Value));
            #endregion
            #region "Profit on sale of bonds (being a bond or debenture in column "Q" ), deemed to be short term capital asset u/s 50AAon sale of bonds being a bond or debenture in column "Q""

            // NRIProvisoSec48 reads twelve consecutive rows, 64 to 75. For each of
            // LTCGWithoutBenefit, DeductionUs54F and BalanceCG, the total is followed by its
            // ListDb, BE and AE parts.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIProvisoSec48Json();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[64, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefitTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBEListDb =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[69, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[70, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54FTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[71, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBEListDb =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[73, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[74, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCGTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[75, i].Value));
            #endregion
            #region "Applicable in case where certain income of a non-resident (not being a company or foreign company) is chargeable @ 10%"
            #region "115ADb1biicc/dDtls"

            // This block always adds one NRIOnSec112and115Dtls entry. Row 76 of column i holds the
            // section choice as text.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>();

            BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson NRIOnSec112and115Dtls1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson();
            // Only the exact text 5AC1c keeps that code. Every other value, including 5ADiii and a
            // blank, is sent as 21ciii.
            if (Equals(sprLTCG_Sheet1.Cells[76, i].Text, "5AC1c"))
            {
                NRIOnSec112and115Dtls1.SectionCode = "5AC1c";
            }
            else
            {
                NRIOnSec112and115Dtls1.SectionCode = "21ciii";
            }
            // The _BE part reads rows 78 to 82, then DeductSec48 from rows 84 to 87, then rows 88
            // and 89 and the gain in row 91, all from column i. Row 83 is not read, and row 90
            // holds the block total written below.
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_BEJson();
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_BEJson.DeductSec48BEJson();
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, i].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, i].Value));

            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[91, i].Value));

            // The _AE part reads the same rows from column 5.
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_AEJson();
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Dtls_AEJson.DeductSec48AEJson();
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, 5].Value));
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, 5].Value));

            // The _AE gain is again the exception and comes from row 92 of column i.
            NRIOnSec112and115Dtls1.NRIOnSec112and115Dtls_AE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[92, i].Value));


            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRIOnSec112and115Dtls1);
            // When row 76 reads 5ADiii, a second list is filled in addition to the entry above,
            // and that earlier entry, coded 21ciii in this case, is still sent.
            if (Equals(sprLTCG_Sheet1.Cells[76, i].Text, "5ADiii"))
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls =
                    new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson>();
                BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson NRIOnSec115ADDtls1 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec115ADDtlsJson();


                // The 115AD entry carries its code directly. Its fields reread the column-i rows
                // used by the _BE part, so both objects hold the same consideration and deduction
                // figures; only its gain differs, from row 93.
                NRIOnSec115ADDtls1.SectionCode = "5ADiii";
                NRIOnSec115ADDtls1.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, i].Value));
                NRIOnSec115ADDtls1.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, i].Value));
                NRIOnSec115ADDtls1.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, i].Value));
                NRIOnSec115ADDtls1.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, i].Value));
                NRIOnSec115ADDtls1.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, i].Value));
                NRIOnSec115ADDtls1.DeductSec48 = new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
                NRIOnSec115ADDtls1.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, i].Value));
                NRIOnSec115ADDtls1.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, i].Value));
                NRIOnSec115ADDtls1.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, i].Value));
                NRIOnSec115ADDtls1.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, i].Value));
                NRIOnSec115ADDtls1.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, i].Value));
                NRIOnSec115ADDtls1.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, i].Value));
                NRIOnSec115ADDtls1.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, i].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec115ADDtls.Add(NRIOnSec115ADDtls1);
            }
            // The block total comes from row 90 of column i and is written whatever section code
            // was chosen.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.TotalNRIOnSec112and115 =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[90, i].Value));

            #endregion
            // The NRI equity block repeats the 112A layout 52 rows lower, reading rows 105 and 107
            // to 114. Row 106 is not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[105, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[107, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCGTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[108, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[109, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[110, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54FAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[111, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[112, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[113, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[114, i].Value));


            // Foreign-asset figures occupy rows 116 to 124 of column i, in three groups of total,
            // BE part and AE part.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRISaleofForeignAssetJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[116, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[117, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAssetTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[118, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115 =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[119, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115BE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[120, i].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115AE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[121, i].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[122, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferBE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[123, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAssetTransferAE =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[124, i].Value));

            // SaleofAssetNADtls has two halves with the usual split. The _BE half reads rows 127
            // to 131 and 133 to 138 of column i, with its gain in row 140; row 132 is not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.SaleofAssetNADtlsJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[127, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[128, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[129, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[130, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[131, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[133, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[134, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[135, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[136, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[137, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[138, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[140, i].Value));



            // The unsuffixed half reads rows 127 to 131 and 133 to 138 from column 5.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[127, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[128, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[129, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[130, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[131, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 =
                new BriteRex.API21.ITR2_25MainJson.ITRJson.DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[133, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[134, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[135, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[136, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[137, 5].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[138, 5].Value));

            // Its gain is read from row 141 of column i.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[141, i].Value));


            // The combined total sits in row 139 of column i, between the deduction rows and the
            // two gain rows.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.TotalCapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[139, i].Value));

            // This uses the same exact, case-sensitive mapping as the short-term flag, from row
            // 142: Yes gives Y, NO or No give N, and anything else gives X.
            switch (sprLTCG_Sheet1.Cells[142, i].Text)
            {
                case "Yes":
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag="Y";
                    break;
                case "NO":
                case "No":
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "N";
                    break;
                case "NA":
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";//NOT APPLICABLE
                    break;
                default:
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X"; //NOT APPLICABLE
                    break;
            }
            // Unlike the short-term side, the long-term carry-forward details depend on this flag
            // alone. They are built only when row 142 reads exactly 'Yes', and no amounts are
            // checked.
            if (Equals(sprLTCG_Sheet1.Cells[142, i].Text, "Yes"))
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson>();
                // Copies every leading row of sprDeduct7. If the flag is Yes but the sheet is
                // empty, the bound is −1 and an empty list is sent.
                for (short k = Convert.ToInt16(sprDeduct7_Sheet1.NonEmptyRowCount - 1), l = 0; l <= k; l += 1)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson objOffAgainstLTCG1b = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson();

                    objOffAgainstLTCG1b.PrvYrInWhichAsstTrnsfrd = sprDeduct7_Sheet1.Cells[l, 0].Text;
                    objOffAgainstLTCG1b.SectionClmd = sprDeduct7_Sheet1.Cells[l, 1].Text;
                    // Again only the first four characters of the year text are kept.
                    objOffAgainstLTCG1b.YrInWhichAssetAcq = Strings.Left(sprDeduct7_Sheet1.Cells[l, 2].Text, 4);
                    objOffAgainstLTCG1b.AmtUtilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[l, 3].Value));
                    objOffAgainstLTCG1b.AmtUnutilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[l, 4].Value));
                    // The withdrawal date is passed as the string form of the cell value, with no
                    // date parsing or reformatting, unlike the dates on the land sheets.
                    objOffAgainstLTCG1b.DateofWithdrawalBE = Conversions.ToString(sprDeduct7_Sheet1.Cells[l, 5].Value);
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(objOffAgainstLTCG1b);
                }
            }
            // Deemed long-term amounts fill rows 144 to 149: three rows for AmtDeemedLtcg (total,
            // BE, AE), then three for TotalAmtDeemedLtcg.
            ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[144, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[145, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[146, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[147, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[148, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[149, i].Value));
            //PASS THROUGH INCOME IN NATURE OF LTC
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[150, i].Value));
            // Pass-through long-term income reads rows 150 to 155: the overall amount first, then
            // the 112A parts and the rate-specific parts.
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[151, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[152, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[153, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[154, i].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[155, i].Value));

            //NRI DTAA
            if (sprDeduct8_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprDeduct8_Sheet1.Cells[0, 0].Value) != 0)
            {
                // Built only when the treaty sheet has rows and the first row's amount is nonzero;
                // && skips the cell read on an empty sheet. A first row of 0 suppresses the whole
                // list even if later rows hold amounts.
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson>();
                for (short j = Convert.ToInt16(sprDeduct8_Sheet1.NonEmptyRowCount - 1), k = 0; k <= j; k += 1)
                {
                    // Inside the loop each row is kept only when its amount is positive, so
                    // negative or blank rows are dropped, unlike in the short-term DTAA loop.
                    if (Conversion.Val(sprDeduct8_Sheet1.Cells[k, 0].Value) > 0)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson NRIDTAADtls2 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson();
                        // The amount is converted from the cell text with Conversions.ToLong
                        // rather than Val. That call throws InvalidCastException for text it
                        // cannot convert, instead of reading just a leading number.
                        NRIDTAADtls2.DTAAamt = Conversions.ToLong(sprDeduct8_Sheet1.Cells[k, 0].Text);
                        // Text fields are copied as displayed. The rates below are rounded to two
                        // places and kept as doubles.
                        NRIDTAADtls2.ItemNoincl = sprDeduct8_Sheet1.Cells[k, 1].Text;
                        NRIDTAADtls2.CountryName = sprDeduct8_Sheet1.Cells[k, 2].Text;
                        NRIDTAADtls2.CountryCodeExcludingIndia = sprDeduct8_Sheet1.Cells[k, 3].Text;
                        NRIDTAADtls2.DTAAarticle = sprDeduct8_Sheet1.Cells[k, 4].Text;
                        NRIDTAADtls2.RateAsPerTreaty = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[k, 5].Value), 2);
                        // Here the certificate flag is Y only for the exact text 'Yes' and N for
                        // anything else, including a blank. The short-term block instead takes the
                        // first letter.
                        NRIDTAADtls2.TaxRescertifiedFlag = Equals(sprDeduct8_Sheet1.Cells[k, 6].Text, "Yes") ? "Y" : "N";
                        NRIDTAADtls2.SecITAct = sprDeduct8_Sheet1.Cells[k, 7].Text;
                        NRIDTAADtls2.RateAsPerITAct = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[k, 8].Value), 2);
                        NRIDTAADtls2.ApplicableRate = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[k, 9].Value), 2);
                        ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtls2);
                    }

                }
            }

            // DTAA totals are copied from text boxes and are written even when no DTAA list was
            // built.
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
            //NRI DTAA
            #endregion

            if (Conversion.Val(txtDividend22f.Text) > 0)//157 to 159.capital loss on buyback of shares of a company not being a company in which public are substantially interested
            {
                // The long-term buyback block shares the txtDividend22f test with the short-term
                // one, so both appear or neither does. Its total comes from row 157.
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[157, i].Value));
                ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson>();
                int j = 158;
                do
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson objCapitalLossBuyBackSharesDtlsDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson();
                    // j covers rows 158 and 159 only, giving two entries: LTL10 for row 158 and
                    // LTL12_5 for row 159. Each is filled only when its row is zero or negative,
                    // the same rule as rows 59 to 61.
                    if (j == 158 && Conversion.Val(sprLTCG_Sheet1.Cells[158, i].Value) <= 0)
                    {
                        objCapitalLossBuyBackSharesDtlsDtls.Rate = "LTL10";
                        objCapitalLossBuyBackSharesDtlsDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[j, i].Value));
                    }
                    if (j == 159 && Conversion.Val(sprLTCG_Sheet1.Cells[159, i].Value) <= 0)
                    {
                        objCapitalLossBuyBackSharesDtlsDtls.Rate = "LTL12_5";
                        objCapitalLossBuyBackSharesDtlsDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[j, i].Value));
                    }
                    // An entry is added on both passes, so the list always has two entries, one of
                    // which may lack Rate and Amount.
                    ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(objCapitalLossBuyBackSharesDtlsDtls);
                    j++;
                }
                while (j <= 159);
            }
            // TotalLTCG is copied from txtTotalLTCG rather than summed from the sections above.
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG = (long)Math.Round(Conversion.Val(txtTotalLTCG.Text));

            #endregion

            // The schedule-level totals come from three text boxes: txtTotalCG, txttotVDA and
            // txtCGC3.
            ITR2.ScheduleCGFor23.SumOfCGIncm = (long)Math.Round(Conversion.Val(txtTotalCG.Text));
            ITR2.ScheduleCGFor23.IncmFromVDATrnsf = (long)Math.Round(Conversion.Val(txttotVDA.Text));
            ITR2.ScheduleCGFor23.TotScheduleCGFor23 = (long)Math.Round(Conversion.Val(txtCGC3.Text));

            //claim of deduct clause12.D c)
            if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
            {
                // DeducClaimInfo is created when at least one of the five deduction sheets has
                // rows; the single | evaluates all five. Each sub-list is then created only for a
                // sheet that has rows, so the others stay unset.
                ITR2.ScheduleCGFor23.DeducClaimInfo = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson();
                if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0)
                {
                    // Sections 54 and 54F share the DeducClaimDtls54n54FJson row type and the same
                    // eight columns: transfer date, cost, purchase date, amount deposited, amount
                    // deducted, deposit date, account number and IFSC.
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54 = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    for (int j = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1, k = 0; k <= j; k++)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson objDeducclaim54 = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        // A transfer date that parses is sent as yyyy-MM-dd. Any other text is
                        // sent unchanged, even when it is not a date.
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[k, 0].Text))
                        {
                            objDeducclaim54.DateofTransfer = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[k, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim54.DateofTransfer = sprCGDeduction54_Sheet1.Cells[k, 0].Text;
                        }

                        // Cost and amount deposited are set only when nonzero, so they stay unset
                        // for a blank or 0 cell. AmtDeducted is always written, even as 0.
                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[k, 1].Value) != 0)
                        {
                            objDeducclaim54.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[k, 1].Value));
                        }

                        // The purchase date is set only when it parses. Unlike the transfer date,
                        // there is no raw-text fallback.
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[k, 2].Text))
                        {
                            objDeducclaim54.DateofPurchase = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        }

                        if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[k, 3].Value) != 0)
                        {
                            objDeducclaim54.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[k, 3].Value));
                        }
                        objDeducclaim54.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[k, 4].Value));
                        if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[k, 5].Text))
                        {
                            objDeducclaim54.DepositDate = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[k, 5].Text).ToString("yyyy-MM-dd");
                        }
                        // Account number and IFSC are copied as typed, with no trimming or checks.
                        objDeducclaim54.AccountNo = sprCGDeduction54_Sheet1.Cells[k, 6].Text;
                        objDeducclaim54.IFSC = sprCGDeduction54_Sheet1.Cells[k, 7].Text;

                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Add(objDeducclaim54);
                    }
                }

                if (sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0)
                {
                    // The 54B sheet has the same columns as the 54 sheet, except that column 1
                    // fills CostofNewAgriLand.
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson>();
                    for (int j = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1, k = 0; k <= j; k++)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson objDeducclaim54B = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson();
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[k, 0].Text))
                        {
                            objDeducclaim54B.DateofTransfer = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[k, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim54B.DateofTransfer = sprCGDeduction54B_Sheet1.Cells[k, 0].Text;
                        }

                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[k, 1].Value) != 0)
                        {
                            objDeducclaim54B.CostofNewAgriLand = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[k, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[k, 2].Text))
                        {
                            objDeducclaim54B.DateofPurchase = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        }
                        if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[k, 3].Value) != 0)
                        {
                            objDeducclaim54B.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[k, 3].Value));
                        }
                        objDeducclaim54B.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[k, 4].Value));
                        if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[k, 5].Text))
                        {
                            objDeducclaim54B.DepositDate = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[k, 5].Text).ToString("yyyy-MM-dd");
                        }
                        objDeducclaim54B.AccountNo = sprCGDeduction54B_Sheet1.Cells[k, 6].Text;
                        objDeducclaim54B.IFSC = sprCGDeduction54B_Sheet1.Cells[k, 7].Text;

                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Add(objDeducclaim54B);
                    }
                }

                if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
                {
                    // The 54EC sheet has four columns: transfer date, amount invested (set only
                    // when nonzero), investment date (set only when it parses) and amount
                    // deducted.
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>();
                    for (int j = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1, k = 0; k <= j; k++)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson objDeducclaim54EC = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson();
                        if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[k, 0].Text))
                        {
                            objDeducclaim54EC.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[k, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim54EC.DateofTransfer = sprCGDeduction54EC_Sheet1.Cells[k, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[k, 1].Value) != 0)
                        {
                            objDeducclaim54EC.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[k, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[k, 2].Text))
                        {
                            objDeducclaim54EC.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        }
                        objDeducclaim54EC.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[k, 3].Value));

                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(objDeducclaim54EC);
                    }
                }

                if (sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0)
                {
                    // 54F rows use the same type and the same column rules as the section 54
                    // sheet.
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    for (int j = sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1, k = 0; k <= j; k++)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson objDeducclaim54F = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[k, 0].Text))
                        {
                            objDeducclaim54F.DateofTransfer = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[k, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim54F.DateofTransfer = sprCGDeduction54F_Sheet1.Cells[k, 0].Text;
                        }
                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[k, 1].Value) != 0)
                        {
                            objDeducclaim54F.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[k, 1].Value));
                        }
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[k, 2].Text))
                        {
                            objDeducclaim54F.DateofPurchase = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        }
                        if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[k, 3].Value) != 0)
                        {
                            objDeducclaim54F.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[k, 3].Value));
                        }
                        objDeducclaim54F.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[k, 4].Value));
                        if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[k, 5].Text))
                        {
                            objDeducclaim54F.DepositDate = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[k, 5].Text).ToString("yyyy-MM-dd");
                        }
                        objDeducclaim54F.AccountNo = sprCGDeduction54F_Sheet1.Cells[k, 6].Text;
                        objDeducclaim54F.IFSC = sprCGDeduction54F_Sheet1.Cells[k, 7].Text;

                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Add(objDeducclaim54F);
                    }
                }

                if (sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
                {
                    // The 115F sheet has four columns like 54EC, with two differences: AmtInvested
                    // is always written, and an investment date that does not parse is sent as raw
                    // text.
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson>();
                    for (int j = sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1, k = 0; k <= j; k++)
                    {
                        BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson objDeducclaim115f = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson();
                        if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[k, 0].Text))
                        {
                            objDeducclaim115f.DateofTransfer = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[k, 0].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim115f.DateofTransfer = sprCGDeduction115F_Sheet1.Cells[k, 0].Text;
                        }
                        objDeducclaim115f.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[k, 1].Value));
                        if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[k, 2].Text))
                        {
                            objDeducclaim115f.DateofInvestment = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[k, 2].Text).ToString("yyyy-MM-dd");
                        }
                        else
                        {
                            objDeducclaim115f.DateofInvestment = sprCGDeduction115F_Sheet1.Cells[k, 2].Text;
                        }
                        objDeducclaim115f.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[k, 3].Value));

                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Add(objDeducclaim115f);
                    }
                }
                // The claim total is read from txtTotalDeductClaim and written only when
                // DeducClaimInfo exists.
                ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim = (long)Math.Round(Conversion.Val(txtTotalDeductClaim.Text));
            }
            //claim of deduct clause 12.D C)

            #region "part D- income for foregone surcharge and loss adustments"

            ITR2.ScheduleCGFor23.CurrYrLosses = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson();
            // The set-off sheet is a grid. Column 2 is CurrYearIncome; columns 3 to 7 are the
            // short-term set-offs at 15, 20 and 30 percent, at the applicable rate and at the DTAA
            // rate; columns 8 to 11 are the long-term set-offs at 10, 12.5 and 20 percent and at
            // the DTAA rate; column 12 is CurrYrCapGain. Row 0 fills InLossSetOff from columns 3
            // to 11.
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLossSetOffJson();
            //1
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
            //2                                                                                
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value));
            //'15 percent
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg15PerJson();
            // Row 1 is the 15 percent short-term category. It skips column 3, where the row meets
            // its own loss column, and never reads the long-term columns 8 to 11. Each short-term
            // row follows this diagonal pattern.
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value));

            // Column 12 gives CurrYrCapGain for each category row. Rows 0, 10 and 11 do not read
            // it.
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));
            //'20 percent
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg20PerJson();
            // Row 2 (20 percent) skips column 4. Row 3 below skips column 5, row 4 skips column 6
            // and row 5 skips column 7.
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));
            //'30 percent
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcg30PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));
            //'app rate
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgAppRateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            //'DTAA

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InStcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));

            #region LTCG
            //10% row6
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg10PerJson();
            // Long-term rows 6 to 9 read the short-term loss columns 3 to 7 as well as the
            // long-term ones, again skipping the diagonal: row 6 skips column 8, row 7 column 9,
            // row 8 column 10 and row 9 column 11.
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));
            //'12.5% percent
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg12_5PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));
            //'20% 
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcg20PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));
            //'DTAA
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.InLtcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            #endregion

            // Row 10 gives TotLossSetOff for each loss column, 3 to 11. It does not read columns 2
            // or 12.
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.TotLossSetOffJson();
            //total losses
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 11].Value));

            // Row 11 gives LossRemainSetOff over the same columns 3 to 11 as row 10.
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.CurrYrLossesJson.LossRemainSetOffJson();
            //losses not set off
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value));

            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value));

            #endregion

            #region "Part D - profit from acccrual or receipt of cash"

            // The accrual sheet has one row per category and one column per date bucket. Rows 0 to
            // 4 are the short-term 15, 20 and 30 percent, applicable-rate and DTAA categories;
            // rows 5 to 8 are the long-term 10, 12.5, 20 percent and DTAA categories; row 9 is
            // VDATrnsfGainsUnder30Per. Columns 1 to 5 map in order to Upto15Of6, Upto15Of9,
            // Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3. Column 0 is not read.
            ITR2.ScheduleCGFor23.AccruOrRecOfCG = new BriteRex.API21.ITR2_25MainJson.ITRJson.ScheduleCGFor23Json.AccruOrRecOfCGJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            //1
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value));
            //2
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value));
            //3                                              
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value));
            //4                     
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value));
            //DTAA               
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 =
                (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 =
                (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 =
                (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value));
            //5                   
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value));

            //6
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value));
            //7
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value));
            //DTAA
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 5].Value));

            // The row-9 category is written like the others, always, even when all its cells are
            // zero.
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new BriteRex.API21.ITR2_25MainJson.ITRJson.DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 1].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 2].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 3].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 4].Value));

            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 5].Value));

            #endregion

            #region "Schedule 112A,112AA and 115AD"
            #region "Schedule 112A-115A(3) ([ProfitReceived112A])information in respect of long term capital gains in respect of equity shares in a company or a unit of equity oriented fund or a unit of a business trust"

            // Schedule112A is assigned only when its sheet has rows. With an empty sheet the ITR2
            // member is not touched, so any value set earlier, by a previous call or by the
            // caller, survives.
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule112A = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112AJson();

                ITR2.Schedule112A.Schedule112ADtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson>();
                // One detail is made per leading row, reading 15 columns (0 to 14), with no test
                // for blank rows inside the range.
                for (short k = Convert.ToInt16(sprCG112A_Sheet1.NonEmptyRowCount - 1), j = 0; j <= k; j += 1)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson Schedule112ADtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson();

                    // Columns 0 and 1 are passed as the string form of the cell values, without
                    // any date handling.
                    Schedule112ADtls.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[j, 0].Value);
                    Schedule112ADtls.ShareTransferredOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[j, 1].Value);
                    // ISIN and name are trimmed of surrounding spaces. No length or format check
                    // is made.
                    Schedule112ADtls.ISINCode = Strings.Trim(sprCG112A_Sheet1.Cells[j, 2].Text);
                    Schedule112ADtls.ShareUnitName = Strings.Trim(sprCG112A_Sheet1.Cells[j, 3].Text);
                    // When column 0 holds the string AE, unit count and per-unit price are left
                    // unset. The test is object.Equals, so it matches only a string value of
                    // exactly 'AE', not 'ae' or ' AE'.
                    if (Equals(sprCG112A_Sheet1.Cells[j, 0].Value, "AE") == false)
                    {
                        Schedule112ADtls.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[j, 4].Value);
                        Schedule112ADtls.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[j, 5].Value);
                    }
                    Schedule112ADtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 6].Value));
                    Schedule112ADtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 7].Value));
                    // AcquisitionCost, FairMktValuePerShareunit and ExpExclCnctTransfer, like the
                    // unit count and price above, keep Val's full double with decimals. The other
                    // amounts are rounded to whole numbers.
                    Schedule112ADtls.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[j, 8].Value);
                    Schedule112ADtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 9].Value));
                    Schedule112ADtls.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[j, 10].Value);
                    // TotFairMktValueCapAst, TotalDeductions and Balance are rounded like
                    // TotSaleValue, with halves going to the even neighbour: 10.5 gives 10 and
                    // 11.5 gives 12.
                    Schedule112ADtls.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 11].Value));
                    Schedule112ADtls.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[j, 12].Value);
                    Schedule112ADtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 13].Value));
                    Schedule112ADtls.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 14].Value));

                    ITR2.Schedule112A.Schedule112ADtls.Add(Schedule112ADtls);
                }
                // The eleven Schedule112A totals are copied from text boxes, not summed from the
                // detail rows, and are written only when the sheet has rows.
                ITR2.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(txtSaleValue112A.Text));
                ITR2.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text));
                ITR2.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(txtAcquisitionCost112A.Text));
                ITR2.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text));
                ITR2.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text));
                ITR2.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text));
                ITR2.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(txtDeductions112A.Text));
                ITR2.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(txtBalance112A.Text));
                ITR2.Schedule112A.Balance112ABE = (long)Math.Round(Conversion.Val(txtTot112ABef23July.Text));
                ITR2.Schedule112A.Balance112AAE = (long)Math.Round(Conversion.Val(txtTot112AAft23July.Text));
                ITR2.Schedule112A.TotalBalance112A = (long)Math.Round(Conversion.Val(txtTot112A.Text));
            }
            #endregion
            #region "Schedule 115AD([TSec112AOfIT]) information in respect of Schedule share held by FII"

            // Schedule115AD follows the Schedule112A pattern exactly, with its own sheet and text
            // boxes. It is likewise left untouched when sprCG115AD has no rows.
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule115AD = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule115ADJson();

                ITR2.Schedule115AD.Schedule115ADDtls = new System.Collections.Generic.List<BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson>();
                for (short k = Convert.ToInt16(sprCG115AD_Sheet1.NonEmptyRowCount - 1), j = 0; j <= k; j += 1)
                {
                    BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson Schedule115ADDtls = new BriteRex.API21.ITR2_25MainJson.ITRJson.Schedule112A115ADTypeJson();

                    Schedule115ADDtls.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[j, 0].Value);
                    Schedule115ADDtls.ShareTransferredOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[j, 1].Value);
                    Schedule115ADDtls.ISINCode = Strings.Trim(sprCG115AD_Sheet1.Cells[j, 2].Text);
                    Schedule115ADDtls.ShareUnitName = Strings.Trim(sprCG115AD_Sheet1.Cells[j, 3].Text);
                    // This applies the same AE rule as Schedule112A: for an AE row, unit count and
                    // price stay unset.
                    if (Equals(sprCG115AD_Sheet1.Cells[j, 0].Value, "AE") == false)
                    {
                        Schedule115ADDtls.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 4].Value);
                        Schedule115ADDtls.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 5].Value);
                    }
                    Schedule115ADDtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 6].Value));
                    Schedule115ADDtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 7].Value));
                    Schedule115ADDtls.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 8].Value);
                    Schedule115ADDtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 9].Value));
                    Schedule115ADDtls.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 10].Value);
                    Schedule115ADDtls.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 11].Value));
                    Schedule115ADDtls.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 12].Value);
                    Schedule115ADDtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 13].Value));
                    Schedule115ADDtls.Balance = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 14].Value));

                    ITR2.Schedule115AD.Schedule115ADDtls.Add(Schedule115ADDtls);
                }
                // The 115AD totals come from their own text boxes, with the BE and AE parts read
                // from two separate boxes alongside the overall total.
                ITR2.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(txtSaleValue115AD.Text));
                ITR2.Schedule115AD.CostAcqWithoutIndx115AD =
                    (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text));
                ITR2.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text));
                ITR2.Schedule115AD.LTCGBeforelowerB1B2115AD =
                    (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text));
                ITR2.Schedule115AD.FairMktValueCapAst115AD =
                    (long)Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text));
                ITR2.Schedule115AD.ExpExclCnctTransfer115AD =
                    (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text));
                ITR2.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(txtDeductions115AD.Text));
                ITR2.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(txtBalance115AD.Text));
                ITR2.Schedule115AD.Balance115ADBE = (long)Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
                ITR2.Schedule115AD.Balance115ADAE = (long)Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
                ITR2.Schedule115AD.TotalBalance115AD = (long)Math.Round(Conversion.Val(txtTot115AD.Text));
            }
            #endregion
            #endregion
        }
     }
}
