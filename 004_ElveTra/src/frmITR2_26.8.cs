/*
 * Builds the capital gains part of an ITR2 return object from the form's spreadsheet grids, text
 * boxes and one data table. It writes into ITR2.ScheduleCGFor23 and, when their grids have rows,
 * into ITR2.Schedule112A and ITR2.Schedule115AD. Control runs straight down one method: short-term
 * gains, long-term gains, the section 54-style deduction claims, current-year loss set-off, the
 * period-wise accrual table and finally the per-share 112A/115AD rows. Nearly all amounts are read
 * with Conversion.Val, so blank or non-numeric text becomes 0, and most are rounded to whole
 * numbers before being stored as long. Many totals are copied from text boxes filled elsewhere on
 * the form rather than summed here, so the grids and those boxes must already be recalculated
 * before this runs.
 */
using System;
using System.Collections.Generic;
using System.Linq;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json.Linq;
using static BriteRex.API21.ITR2_26MainJson.ITRJson;

namespace ElveTra;

public partial class frmITR2_26 : Form
{
    /// <summary>
    /// Generates Schedule CG for 23 information for the ITR2 Json
    /// </summary>
    /// <param name="ITR2">The return being built</param>
    private void GenerateScheduleCGFor23(ref ITR2Json ITR2)
    {

        // Both the schedule object and its short-term part are created new at the top, so anything
        // left in ITR2.ScheduleCGFor23 by an earlier build is dropped. Every later section assumes
        // these two objects exist and attaches to them. ITR2 itself is never reassigned, only its
        // members, so the caller's return object receives the whole result.
        ITR2.ScheduleCGFor23 = new ScheduleCGFor23Json();
        ITR2.ScheduleCGFor23.ShortTermCapGainFor23 = new ScheduleCGFor23Json.ShortTermCapGainFor23Json();

        #region Set schedule CG - STCG
        #region Set schedule CG - STCG- Schedule 23 - LAND and BUILDING 
        // The short-term land section is emitted only when the first property column (column 4)
        // has a non-zero value in row 4 or row 9; Conversion.Val turns blank cells into 0. Later
        // property columns are not consulted here, so if column 4 is zero in both rows the whole
        // section is left out, including any data in columns 5 onward.
        if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, 4].Value) != 0D || Conversion.Val(sprSTCGLand_Sheet1.Cells[9, 4].Value) != 0D)
        {
            // Land-Building
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson();
            // Details
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls = new List<ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>(); // only add if there are rows


            // Each spreadsheet column from 4 to the last is one property, and the property number
            // used to find its buyers is idx - 3: column 4 is property 1 and column 6 is property
            // 3. If ColumnCount is 4 or fewer, the bound falls below 4 and no property is read.
            for (short idx = 4, loopTo = (short)(sprSTCGLand_Sheet1.ColumnCount - 1); idx <= loopTo; idx++)
            {
                // A property is written only when its row 4 or row 9 cell differs from 0 under
                // Visual Basic late-bound object comparison. Columns left at zero in both rows add
                // nothing to SaleofLandBuildDtls.
                if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[4, idx].Value, 0, false), Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[9, idx].Value, 0, false))))
                {
                    // OpLand
                    var OpLand = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                    // Dates are written only when Information.IsDate accepts the cell text; they
                    // are then re-printed as four-digit year, month and day separated by dashes.
                    // Text that does not parse leaves DateofPurchase, and below it DateofSale,
                    // unset rather than raising an error.
                    if (Information.IsDate(sprSTCGLand_Sheet1.Cells[14, idx].Text))
                        OpLand.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, idx].Text), "yyyy-MM-dd");

                    if (Information.IsDate(sprSTCGLand_Sheet1.Cells[15, idx].Text))
                        OpLand.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, idx].Text), "yyyy-MM-dd");

                    // Math.Round with no mode rounds halves to the even neighbour before the cast
                    // to long, so 1234.5 becomes 1234 and 1235.5 becomes 1236. Fractional values
                    // entered in the grid are stored as whole numbers.
                    OpLand.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, idx].Value));
                    OpLand.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, idx].Value));
                    OpLand.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, idx].Value));
                    OpLand.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, idx].Value));
                    OpLand.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, idx].Value));
                    OpLand.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, idx].Value));
                    // TotalDedn, Balance and the gain are copied from their own grid rows (9, 10
                    // and 12) as already calculated on the sheet. Nothing here checks that row 9
                    // equals the sum of rows 6 to 8 or that the balance follows from them.
                    OpLand.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, idx].Value));
                    OpLand.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, idx].Value));
                    OpLand.DeductionUs54B = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, idx].Value));
                    OpLand.STCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, idx].Value));

                    // The transfer block is created for every written property whenever the buyer
                    // grid holds any rows, even if none of those rows carry this property's
                    // number. Such a property ends up with an empty TrnsfImmblPrprtyDtls list.
                    if (sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                    {
                        // Transfer property
                        OpLand.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        // List
                        OpLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>(); // only add if there are rows
                        // All buyer rows, from 0 to NonEmptyRowCount - 1, are scanned again for
                        // each property column. A buyer row is used only through the
                        // property-number match below.
                        for (short i = 0, loopTo1 = (short)(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1); i <= loopTo1; i++) // Go through all rows
                        {
                            // Buyer column 0 holds the property number and is compared as an
                            // object with idx - 3, so a buyer row with 2 in column 0 attaches to
                            // the property in column 5. A row whose number matches no written
                            // property is never emitted.
                            if (Operators.ConditionalCompareObjectEqual(sprSTCGBuyer_Sheet1.Cells[i, 0].Value, idx - 3, false)) // if the property no matches then add all cols to json
                            {
                                var subLoop1 = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                subLoop1.NameOfBuyer = sprSTCGBuyer_Sheet1.Cells[i, 1].Text;
                                // Only the text length is tested: 10 here and 12 for the second
                                // identifier below. Content is not validated, and any other
                                // length, including an empty cell, leaves the field unset instead
                                // of sending a partial value.
                                if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[i, 2].Text) == 10) // don't enter anything if it is not 10 digits
                                {
                                    subLoop1.PANofBuyer = sprSTCGBuyer_Sheet1.Cells[i, 2].Text;
                                }
                                if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[i, 3].Text) == 12) // don't enter anything if it is not 12 digits
                                {
                                    subLoop1.AaadhaarOfBuyer = sprSTCGBuyer_Sheet1.Cells[i, 3].Text;
                                }
                                // The share is kept as a decimal rounded to two places rather than
                                // a whole number, so 12.3456 becomes 12.35. The amount and pin
                                // code below are rounded to integers.
                                subLoop1.PercentageShare = Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[i, 4].Value), 2);
                                subLoop1.Amount = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[i, 5].Value));
                                subLoop1.AddressOfProperty = sprSTCGBuyer_Sheet1.Cells[i, 6].Text;
                                // The pin code is parsed from the displayed text with
                                // Conversion.Val, which skips embedded spaces and stops at the
                                // first other non-numeric character. For example, 12 34 becomes
                                // 1234 and an empty cell becomes 0.
                                subLoop1.PinCode = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[i, 7].Text));
                                // The state cell text is passed to TPITRMod1.EncodeState as typed,
                                // and the returned code goes straight into StateCode. The same
                                // text also decides the country code next.
                                subLoop1.StateCode = ElveTra.TPITRMod1.EncodeState(sprSTCGBuyer_Sheet1.Cells[i, 8].Text);
                                // CompareString with text comparison off is case-sensitive, so
                                // only the exact text FOREIGN leaves CountryCode unset. Every
                                // other state, including an empty cell or a differently cased
                                // spelling, is given country code 91.
                                if (Operators.CompareString(sprSTCGBuyer_Sheet1.Cells[i, 8].Text, "FOREIGN", false) != 0)
                                {
                                    subLoop1.CountryCode = "91";
                                }

                                OpLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(subLoop1); // move loop list into json list
                            }
                        } // End transfer property  
                    }

                    // The property is appended only after its buyer list is complete, so each
                    // SaleofLandBuildDtls entry carries its own matched buyers. Properties appear
                    // in column order.
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls.Add(OpLand);
                }  // End Land-Building Details
            } // End Land-Building
        } // if land has values

        #endregion

        { // set Equity Mutual Fund STT
            // The equity mutual-fund part is always emitted with exactly one entry, whether or not
            // the short-term grid holds any values. An empty grid produces an entry whose amounts
            // are all 0.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT = new List<ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson>();
            var Op1 = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson();
            Op1.EquityMFonSTTDtls = new EquityOrUnitSec94TypeMFonSTTJson();
            // The short-term grid keeps its figures in column 4, one value per row. Rows 1 and 3
            // to 9 feed this entry, and the other sub-sections take their rows further down the
            // same column.
            Op1.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, 4].Value));
            Op1.EquityMFonSTTDtls.DeductSec48 = new DeductSec48Json();
            Op1.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[3, 4].Value));
            Op1.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, 4].Value));
            Op1.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, 4].Value));
            Op1.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, 4].Value));
            Op1.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, 4].Value));
            Op1.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, 4].Value));
            Op1.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, 4].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Add(Op1);

            // The section code depends on an exact, case-sensitive match of the row 0 text against
            // the foreign institutional investor label. Any other text, including a blank cell,
            // falls to the else branch.
            if (Operators.CompareString(sprSTCG_Sheet1.Cells[0, 4].Text, "115AD(1)(b)(ii) (For foreign Institutional Investor)", false) == 0)
            {
                Op1.MFSectionCode = "5AD1biip";
            }
            else
            {
                Op1.MFSectionCode = "1A";
            }
            // NRI
            #region NRI
            // eITR V2
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.NRITransacSec48DtlJson();
            // These two NRI amounts are written unconditionally, so a return with blank rows 11
            // and 12 still carries them as 0.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, 4].Value));
            // eITR V2

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD = new EquityOrUnitSec94TypeJson();
            // The NRI 115AD block is read from rows 15 to 27 of column 4. Like the blocks around
            // it, it is always created, and its amounts default to 0 when cells are blank.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[16, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[17, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48 = new DeductSec48Json(); // New class DeductSec48Json
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[23, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, 4].Value));
            // Sale On Other Asset
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets = new EquityOrUnitSec94TypeJson();
            // Sale of other assets uses rows 30 to 41 for its figures and takes CapgainonAssets
            // from row 44. The unutilised-gain answer in row 45 follows directly after it.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[31, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[32, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48 = new DeductSec48Json(); // New class DeductSec48Json
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[38, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[44, 4].Value));
            // The unutilised short-term gain answer is read as displayed text from row 45. The
            // switch below maps it to a one-letter flag.
            var unitStcg = sprSTCG_Sheet1.Cells[45, 4].Text;
            switch (unitStcg)
            {
                case "Yes":
                    {
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "Y";
                        break;
                    }

                // Both NO and No map to N, but the match is exact, so other casings such as no or
                // yes fall to the default.
                case "NO":
                case "No":
                    {
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "N";
                        break;
                    }

                // NA and the default both yield X, so a blank cell or unrecognised text is
                // reported the same as an explicit NA answer.
                case "NA":
                    {
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
                        break;
                    }

                default:
                    {
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
                        break;
                    }
            }

            // The single | binds tighter than &&, so this reads as: rows exist AND (first-row
            // column 3 > 0 OR first-row column 4 > 0). Only the first row's amounts decide whether
            // the whole previous-year table is emitted.
            if (sprSTCG1_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprSTCG1_Sheet1.Cells[0, 3].Value) > 0D | Conversion.Val(sprSTCG1_Sheet1.Cells[0, 4].Value) > 0D)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg = new UnutilizedCgPrvYrStcgJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson>(); // only add if there are rows

                // Once the first row qualifies, every row from 0 to NonEmptyRowCount - 1 is copied
                // without a per-row amount check, so later rows with zero amounts are included
                // too.
                for (short i = 0, loopTo2 = (short)(sprSTCG1_Sheet1.NonEmptyRowCount - 1); i <= loopTo2; i++) // Go through all rows
                {
                    var lol = new UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson();
                    lol.PrvYrInWhichAsstTrnsfrd = sprSTCG1_Sheet1.Cells[i, 0].Text;
                    lol.SectionClmd = sprSTCG1_Sheet1.Cells[i, 1].Text;
                    // Only the first four characters of the acquisition-year text are kept, and
                    // shorter text is kept whole. The long-term table further down applies the
                    // same cut.
                    lol.YrInWhichAssetAcq = Strings.Left(sprSTCG1_Sheet1.Cells[i, 2].Text, 4);
                    lol.AmtUtilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[i, 3].Value));
                    lol.AmtUnutilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[i, 4].Value));

                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(lol); // move loop list into json list
                }
            }

            // Deemed and pass-through short-term amounts come from rows 47 to 52 of column 4. They
            // are written unconditionally, as 0 when blank.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[48, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[49, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[51, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[52, 4].Value));
            // NRI Dtls
            // NRI DTAA for STCG
            if (sprSTCG2_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(txtTotalSTCGDTAA.Text) > 0D) // if rows were added to the DTAA grid
            {
                // This block runs only when the DTAA grid has rows and txtTotalSTCGDTAA parses to
                // more than 0. The condition uses &, so both sides are evaluated every time.
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA = new NRITaxUsDTAAStcgTypeJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls = new List<NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson>(); // only add if there are rows
                // Unlike the long-term DTAA table, every row here is copied without checking its
                // own amount. A zero-amount row inside the counted range still becomes an entry.
                for (short i = 0, loopTo3 = (short)(sprSTCG2_Sheet1.NonEmptyRowCount - 1); i <= loopTo3; i++) // Go through all rows
                {
                    var STCGDTAA = new NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson();
                    STCGDTAA.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[i, 0].Value));
                    STCGDTAA.ItemNoincl = sprSTCG2_Sheet1.Cells[i, 1].Text;
                    STCGDTAA.CountryName = sprSTCG2_Sheet1.Cells[i, 2].Text;
                    STCGDTAA.CountryCodeExcludingIndia = sprSTCG2_Sheet1.Cells[i, 3].Text;
                    STCGDTAA.DTAAarticle = sprSTCG2_Sheet1.Cells[i, 4].Text;
                    // Rates are rounded to two decimals and then passed through a float cast, so
                    // they carry only single precision. The long-term DTAA rates further down keep
                    // the rounded double.
                    STCGDTAA.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[i, 5].Value), 2);
                    // The residency-certificate flag is the first character of column 6 (Yes gives
                    // Y, No gives N), but only when column 3, the country code, is filled. With no
                    // country code the flag is the empty string, whatever column 6 says.
                    if ((sprSTCG2_Sheet1.Cells[i, 3].Text ?? "") != "")
                    {
                        STCGDTAA.TaxRescertifiedFlag = Strings.Left(sprSTCG2_Sheet1.Cells[i, 6].Text, 1);
                    }
                    else
                    {
                        STCGDTAA.TaxRescertifiedFlag = "";
                    }
                    STCGDTAA.SecITAct = sprSTCG2_Sheet1.Cells[i, 7].Text;
                    STCGDTAA.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[i, 8].Value), 2);
                    STCGDTAA.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[i, 9].Value), 2);
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Add(STCGDTAA);
                }
            }

            // These two DTAA totals come from text boxes. They are written whether or not the DTAA
            // detail block above was emitted.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGNotChargeableToTaxDTAA.Text));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(txtSTCGSpecialRateIndiaDTAA.Text));

            // End NRI code            
            #endregion
        }

        // Util STCG
        #region CapitalLossBuyBackShares
        if (Conversion.Val(txtDividend22f.Text) > 0d) // if there is dividend 22f
        {
            // The short-term buy-back loss block exists only when txtDividend22f parses to more
            // than 0, and its total is taken from row 54 of column 4. The long-term part uses the
            // same dividend test further down.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson>();

            // The do-while visits rows 55, 56 and 57 exactly once each, so the detail list always
            // receives three entries.
            int iRow = 55;
            do
            {
                var CapitalLossBuyBackSharesDetails = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.CapitalLossBuyBackSharesJson.CapitalLossBuyBackSharesDtlsDtlsJson();

                // Each row sets Rate and Amount only when its value is zero or negative. With row
                // 55 at -5000, the first entry is STL20 with amount -5000. A row holding a
                // positive value still adds an entry, but with Rate and Amount left at their
                // defaults.
                if (iRow == 55 && Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value) <= 0d)
                {
                    CapitalLossBuyBackSharesDetails.Rate = "STL20";
                    CapitalLossBuyBackSharesDetails.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value));
                }
                if (iRow == 56 && Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value) <= 0d)
                {
                    CapitalLossBuyBackSharesDetails.Rate = "STL30";
                    CapitalLossBuyBackSharesDetails.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[56, 4].Value));
                }
                if (iRow == 57 && Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value) <= 0d)
                {
                    CapitalLossBuyBackSharesDetails.Rate = "STLAR";
                    CapitalLossBuyBackSharesDetails.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));
                }
                // The entry is appended on every pass, after the three checks. Only the check
                // matching the current iRow can ever be true.
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(CapitalLossBuyBackSharesDetails);
                iRow = iRow + 1;
            }
            while (iRow <= 57);
        } // parent if - Dividend
        #endregion

        // STCG - 10            
        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG = (long)Math.Round(Conversion.Val(txtTotalCGSTCG.Text));
        #endregion Set schedule CG - STCG

        #region Set schedule CG - LTCG

        // The long-term part is always created before the conditional land block, so the
        // unconditional subsections below can attach to it.
        ITR2.ScheduleCGFor23.LongTermCapGain23 = new ScheduleCGFor23Json.LongTermCapGain23Json();

        #region LAND-Building Long
        // Land & Building - LTCG
        if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, 4].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, 4].Value, 0, false))))  // if LTCG - Land has values
        {
            // Land Building
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson();
            // Details
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>(); // only add if there are rows

            // These two accumulators are declared once but reset at the top of each property
            // column, so they hold the improvement totals of one property only.
            // TotalLTCGImmblPrprty sums col2 and TotalExcessTax sums col4 of dtLTCG_Improve.
            double TotalLTCGImmblPrprty = 0d;
            double TotalExcessTax = 0d;

            // Long-term properties use the same layout as the short-term land sheet: one property
            // per column from 4, with property number idx - 3. The sheet has an extra indexed-cost
            // row (7), which pushes the total deduction down to row 10.
            for (short idx = 4, loopTo4 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1); idx <= loopTo4; idx++) // Go through columns
            {
                TotalLTCGImmblPrprty = 0d;
                TotalExcessTax = 0d;

                // A property column is written only when row 4 or row 10 differs from 0, mirroring
                // the short-term test on rows 4 and 9.
                if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, idx].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, idx].Value, 0, false))))
                {
                    // OpLand
                    var OpLand = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                    OpLand.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, idx].Value));
                    OpLand.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, idx].Value));
                    OpLand.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, idx].Value));
                    OpLand.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, idx].Value));
                    // Indexed acquisition cost sits in row 7. Improvement costs are not read from
                    // the sheet but rebuilt from the dtLTCG_Improve table below.
                    OpLand.AquisitCostIndex = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, idx].Value));
                    // copy cost of improvemnts
                    OpLand.CostOfImprovements = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                    // get from grid
                    short CostImpcnt = 1;
                    // The improvement list is created for every written property even if no table
                    // row matches, giving an empty list and zero totals. CostImpcnt restarts at 1
                    // for each property, so slno numbers the matches 1, 2, 3.
                    OpLand.CostOfImprovements.CostOfImprovementsDtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();// only add if there are rows;
                    for (short idx1 = 0, loopTo5 = (short)(dtLTCG_Improve.Rows.Count - 1); idx1 <= loopTo5; idx1++)
                    {
                        // col1 of each table row is the property number, parsed with
                        // Conversion.Val. A DBNull field, whose ToString is empty, becomes 0 and
                        // never matches, because property numbers start at 1.
                        if (Conversion.Val(dtLTCG_Improve.Rows[idx1]["col1"].ToString()) == idx - 3) // match the propert no
                        {
                            var Subs = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                            Subs.slno = CostImpcnt;
                            Subs.ImproveCost = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[idx1]["col2"].ToString()));
                            // Two rows for property 1 with col2 of 100000 and 50000 and col4 of
                            // 150000 and 60000 produce slno 1 and 2. They give TotalImprovecost
                            // 150000 and TotalindexImprovecost 210000. The totals are summed
                            // unrounded and rounded once afterwards.
                            TotalLTCGImmblPrprty += Conversion.Val(dtLTCG_Improve.Rows[idx1]["col2"].ToString());
                            TotalExcessTax += Conversion.Val(dtLTCG_Improve.Rows[idx1]["col4"].ToString());
                            // The improvement date is copied as the table's text with no date
                            // check or reformatting. The purchase and sale dates, by contrast, go
                            // through IsDate and are reformatted.
                            Subs.ImproveDate = dtLTCG_Improve.Rows[idx1]["col3"].ToString();
                            Subs.CostOfImpIndex = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[idx1]["col4"].ToString()));
                            OpLand.CostOfImprovements.CostOfImprovementsDtls.Add(Subs);
                            // increase running number
                            CostImpcnt = (short)(CostImpcnt + 1);
                        }
                    }
                    OpLand.CostOfImprovements.TotalImprovecost = (long)Math.Round(TotalLTCGImmblPrprty);
                    OpLand.CostOfImprovements.TotalindexImprovecost = (long)Math.Round(TotalExcessTax);
                    // get from grid

                    OpLand.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, idx].Value));
                    // Rows 10 to 13 carry the deduction total and the balance in two forms each.
                    // The EiB-suffixed values are read from rows 11 and 13, beside the plain ones
                    // in rows 10 and 12.
                    OpLand.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, idx].Value));
                    OpLand.TotalDednForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, idx].Value));
                    OpLand.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, idx].Value));
                    OpLand.BalanceForEiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, idx].Value));

                    OpLand.ExemptionOrDednUs54 = new ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson();
                    OpLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson>();

                    // Exemptions for this property are picked from sprLTCGDeduct1 by the number in
                    // its column 0. The list object is created for every written property, so one
                    // with no matching rows sends an empty list.
                    for (short i = 0, loopTo6 = (short)(sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1); i <= loopTo6; i++)
                    {
                        if (Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[i, 0].Value) == idx - 3) // only record if it matches the property no
                        {
                            var subLoop5 = new ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson();
                            subLoop5.ExemptionSecCode = sprLTCGDeduct1_Sheet1.Cells[i, 1].Text;
                            subLoop5.ExemptionAmount = (long)Math.Round(Conversion.Val(sprLTCGDeduct1_Sheet1.Cells[i, 2].Value));

                            OpLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(subLoop5); // move loop list into json list
                        }
                    }
                    // ExemptionGrandTotal is read from row 14 of the property column, not summed
                    // from the rows added above, so keeping the two consistent is left to the
                    // sheet.
                    OpLand.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[14, idx].Value));
                    OpLand.LTCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[15, idx].Value));

                    // Buyer details repeat the short-term logic: the block is created whenever the
                    // buyer grid has rows, rows are matched on idx - 3, and the same length checks
                    // and FOREIGN rule apply. Here the match uses Conversion.Val on column 0
                    // rather than an object comparison.
                    if (sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                    {
                        // TransferProperty    
                        OpLand.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        OpLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();// only add if there are rows

                        for (short i = 0, loopTo7 = (short)(sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1); i <= loopTo7; i++) // Go through all rows
                        {
                            if (Conversion.Val(sprLTCGBuyer_Sheet1.Cells[i, 0].Value) == idx - 3) // if the property no matches then add all cols to json
                            {
                                var subLoop6 = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                subLoop6.NameOfBuyer = sprLTCGBuyer_Sheet1.Cells[i, 1].Text;
                                if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[i, 2].Text) == 10) // don't enter anything if it is not 10 digits
                                {
                                    subLoop6.PANofBuyer = sprLTCGBuyer_Sheet1.Cells[i, 2].Text;
                                }
                                if (Strings.Len(sprLTCGBuyer_Sheet1.Cells[i, 3].Text) == 12) // don't enter anything if it is not 12 digits
                                {
                                    subLoop6.AaadhaarOfBuyer = sprLTCGBuyer_Sheet1.Cells[i, 3].Text;
                                }
                                subLoop6.PercentageShare = Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[i, 4].Value), 2);
                                subLoop6.Amount = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[i, 5].Value));
                                subLoop6.AddressOfProperty = sprLTCGBuyer_Sheet1.Cells[i, 6].Text;
                                subLoop6.PinCode = (long)Math.Round(Conversion.Val(sprLTCGBuyer_Sheet1.Cells[i, 7].Text));
                                subLoop6.StateCode = ElveTra.TPITRMod1.EncodeState(sprLTCGBuyer_Sheet1.Cells[i, 8].Text);
                                if (Operators.CompareString(sprLTCGBuyer_Sheet1.Cells[i, 8].Text, "FOREIGN", false) != 0)
                                {
                                    subLoop6.CountryCode = "91";
                                }
                                OpLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(subLoop6); // move loop list into json list
                            }
                        } // End TransferProperty                    
                    }

                    // Rows 16 and 18 to 20 supply LTCGonImmvblPrprtyBE and the three
                    // TaxSec/ExcessAmt values, all copied as calculated on the sheet.
                    OpLand.LTCGonImmvblPrprtyBE = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[16, idx].Value));
                    OpLand.TaxSec1121aiiB = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[18, idx].Value));
                    OpLand.TaxSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[19, idx].Value));
                    OpLand.ExcessAmtSec1121a = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[20, idx].Value));

                    // Long-term purchase and sale dates live lower in the column, in rows 22 and
                    // 23. They follow the same IsDate rule as the short-term ones, so unparseable
                    // text leaves them unset.
                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[22, idx].Text))
                        OpLand.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[22, idx].Text), "yyyy-MM-dd");

                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[23, idx].Text))
                        OpLand.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[23, idx].Text), "yyyy-MM-dd");

                    ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls.Add(OpLand); // Land Long
                }
            } // End Land Long
            // Both land totals are taken from text boxes after the loop, not from the per-property
            // accumulators. Those accumulators were reset for each column and only feed each
            // property's improvement totals.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalLTCGImmblPrprty = (long)Math.Round(Conversion.Val(txtTotalLTCGImmblPrprty.Text)); // TotalLTCGImmblPrprty NRI  
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.TotalExcessTax = (long)Math.Round(Conversion.Val(txtTotalExcessTax.Text)); // TotalExcessTax NRI
        } // if land has values

        #endregion LAND-Building Long

        #region Proviso112 applied
        // Proviso112 applied
        ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable = new List<ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson>();
        // The Proviso112 list is always emitted with one entry, whose section code is the fixed
        // text 22. Its figures come from rows 1 and 3 to 9 of column 4 in the long-term grid.
        var Op2 = new ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson();
        Op2.Proviso112SectionCode = "22"; // Sec 112(1)(c)(iiiab) : Equity share USR / foreign company   
        Op2.Proviso112Applicabledtls = new ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
        Op2.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, 4].Value));
        Op2.Proviso112Applicabledtls.DeductSec48 = new DeductSec48Json();
        Op2.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, 4].Value));
        Op2.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, 4].Value));
        Op2.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, 4].Value));
        Op2.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[6, 4].Value));
        Op2.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, 4].Value));
        Op2.Proviso112Applicabledtls.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[8, 4].Value));
        Op2.Proviso112Applicabledtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, 4].Value));

        ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.Add(Op2);

        // 10(38) - Capital Gain on sale of equity shares or unit
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A = new ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
        // The 112A equity block and the NRI blocks after it are written unconditionally from fixed
        // rows of column 4, and blank rows give 0.
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[12, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, 4].Value));

        // NRI
        #region NRI

        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 = new ScheduleCGFor23Json.LongTermCapGain23Json.NRIProvisoSec48Json();
        // NRIProvisoSec48 takes its three figures from rows 15 to 17, directly below the 112A
        // block.
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[15, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, 4].Value));

        // The NRI 112/115 list always holds exactly one entry. Its section code starts as 21ciii
        // and is replaced only when the row 18 text is exactly 5AC1c (case-sensitive); the amounts
        // then come from rows 20 to 32.
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 = new ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json();
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>();
        var NRIOnSec112and115DtlsVar = new ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson();
        NRIOnSec112and115DtlsVar.SectionCode = "21ciii";
        if (Operators.CompareString(sprLTCG_Sheet1.Cells[18, 4].Text, "5AC1c", false) == 0)
        {
            NRIOnSec112and115DtlsVar.SectionCode = "5AC1c";
        }
        NRIOnSec112and115DtlsVar.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, 4].Value));
        NRIOnSec112and115DtlsVar.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[21, 4].Value));
        NRIOnSec112and115DtlsVar.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, 4].Value));
        NRIOnSec112and115DtlsVar.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, 4].Value));
        NRIOnSec112and115DtlsVar.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, 4].Value));
        NRIOnSec112and115DtlsVar.DeductSec48 = new DeductSec48Json();
        NRIOnSec112and115DtlsVar.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, 4].Value));
        NRIOnSec112and115DtlsVar.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[27, 4].Value));
        NRIOnSec112and115DtlsVar.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[28, 4].Value));
        NRIOnSec112and115DtlsVar.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[29, 4].Value));
        NRIOnSec112and115DtlsVar.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[30, 4].Value));
        NRIOnSec112and115DtlsVar.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, 4].Value));
        NRIOnSec112and115DtlsVar.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[32, 4].Value));

        ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRIOnSec112and115DtlsVar);

        // The NRI 112A block mirrors the resident 112A block, reading rows 34 to 36 instead of 11
        // to 13.
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A = new ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[34, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[35, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[36, 4].Value));

        // Foreign-asset sale figures are three consecutive rows, 38 to 40.
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset = new ScheduleCGFor23Json.LongTermCapGain23Json.NRISaleofForeignAssetJson();
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[38, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[39, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[40, 4].Value));

        // Sale/Other Asset
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofAssetNADtlsJson();
        // Sale of other long-term assets reads rows 43 to 55. The unutilised-gain answer in row 56
        // follows directly after.
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA = new ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[43, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[44, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[45, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[46, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[47, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 = new DeductSec48Json();
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[49, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[50, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[52, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.DeductionUs54F = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[54, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[55, 4].Value));

        // This uses the same mapping as the short-term flag: an exact Yes gives Y, NO or No gives
        // N, and NA or any other text gives X.
        switch (sprLTCG_Sheet1.Cells[56, 4].Text)
        {
            case "Yes":
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "Y"; // Should be added only if either A or C is TYE in the  section 112 or 112A
                    break;
                }

            case "NO":
            case "No":
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "N";
                    break;
                }

            case "NA":
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
                    break;
                }

            default:
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
                    break;
                }
        }
        // The previous-year detail table is attached only for an exact Yes, matching the Y branch
        // above. For N or X, UnutilizedCg stays unset.
        if (Operators.CompareString(sprLTCG_Sheet1.Cells[56, 4].Text, "Yes", false) == 0)
        {

            ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg = new ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson();
            // NRI
            ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson>(); // only add if there are rows

            // With an empty sprDeduct7 the bound is -1 and the loop body never runs, leaving an
            // empty list. Otherwise every row is copied, with the year cut to four characters as
            // in the short-term table.
            for (short iRow = 0, loopTo8 = (short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo8; iRow++)
            {
                var UnutilizedCg = new ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson();
                UnutilizedCg.PrvYrInWhichAsstTrnsfrd = sprDeduct7_Sheet1.Cells[iRow, 0].Text;
                UnutilizedCg.SectionClmd = sprDeduct7_Sheet1.Cells[iRow, 1].Text;
                UnutilizedCg.YrInWhichAssetAcq = Strings.Left(sprDeduct7_Sheet1.Cells[iRow, 2].Text, 4);
                UnutilizedCg.AmtUtilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[iRow, 3].Value));
                UnutilizedCg.AmtUnutilized = (long)Math.Round(Conversion.Val(sprDeduct7_Sheet1.Cells[iRow, 4].Value));

                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCg);
            }
        }
        // Deemed and pass-through long-term amounts come from rows 58 to 62 and are always
        // written.
        ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[58, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value));
        ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value));


        #endregion 10(38) - Capital Gain on sale of equity shares or unit
        #endregion Proviso112 applied

        #region LTCG60 - NA
        // NA Section
        if (sprDeduct8_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprDeduct8_Sheet1.Cells[0, 0].Value) != 0d)
        {
            // The long-term DTAA block needs rows in sprDeduct8 and a non-zero amount in its first
            // row. Inside, each row is added only if its own amount parses above 0, so zero or
            // negative rows are skipped.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA = new ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson>(); // only add if there are rows
            for (short iRow = 0, loopTo10 = (short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo10; iRow++)
            {
                if (Conversion.Val(sprDeduct8_Sheet1.Cells[iRow, 0].Value) > 0d)
                {

                    var NRIDDTAA = new ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson();
                    // Unlike the other amounts, this one is converted from the displayed text with
                    // Conversions.ToLong rather than Conversion.Val. The cell text must therefore
                    // be a complete number, because Val's leniency does not apply.
                    NRIDDTAA.DTAAamt = Conversions.ToLong(sprDeduct8_Sheet1.Cells[iRow, 0].Text);
                    NRIDDTAA.ItemNoincl = sprDeduct8_Sheet1.Cells[iRow, 1].Text;
                    NRIDDTAA.CountryName = sprDeduct8_Sheet1.Cells[iRow, 2].Text;
                    NRIDDTAA.CountryCodeExcludingIndia = sprDeduct8_Sheet1.Cells[iRow, 3].Text;
                    NRIDDTAA.DTAAarticle = sprDeduct8_Sheet1.Cells[iRow, 4].Text;
                    NRIDDTAA.RateAsPerTreaty = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[iRow, 5].Value), 2);
                    // The certificate flag is Y only for the exact text Yes and N for anything
                    // else, including blank. The short-term table instead takes the first letter
                    // and leaves the flag empty when no country code is given.
                    NRIDDTAA.TaxRescertifiedFlag = Operators.CompareString(sprDeduct8_Sheet1.Cells[iRow, 6].Text, "Yes", false) == 0 ? "Y" : "N";
                    NRIDDTAA.SecITAct = sprDeduct8_Sheet1.Cells[iRow, 7].Text;
                    NRIDDTAA.RateAsPerITAct = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[iRow, 8].Value), 2);
                    NRIDDTAA.ApplicableRate = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[iRow, 9].Value), 2);
                    ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Add(NRIDDTAA); // move loop list into json list
                }
            }
        }
        // The two long-term DTAA totals come from text boxes and are written even when the detail
        // block was skipped.
        ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtNotTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGNotChargeableTaxDTAA.Text));
        ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtLTCGSpecialRateIndiaDTAA.Text));
        #endregion
        #region LTCG60-CapitalLossBuyBackShares - 22F
        // <LTCG60-CapitalLossBuyBackShares>
        if (Conversion.Val(txtDividend22f.Text) > 0d) // if there is dividend 22f
        {
            // Only the total is sent for long-term buy-back losses, taken from row 64. No per-rate
            // rows are built, unlike the short-term part.
            ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares = new ScheduleCGFor23Json.LongTermCapGain23Json.CapitalLossBuyBackSharesJson();
            ITR2.ScheduleCGFor23.LongTermCapGain23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[64, 4].Value));
        }
        // </LTCG60-CapitalLossBuyBackShares>
        #endregion

        //Total LTCG
        ITR2.ScheduleCGFor23.LongTermCapGain23.TotalLTCG = (long)Math.Round(Conversion.Val(txtTotalLTCG.Text));

        #endregion Set schedule CG - LTCG

        // Total CG Income
        ITR2.ScheduleCGFor23.SumOfCGIncm = (long)Math.Round(Conversion.Val(txtTotalCG.Text));

        // 115BBH - VDA
        ITR2.ScheduleCGFor23.IncmFromVDATrnsf = (long)Math.Round(Conversion.Val(txttotVDA.Text));

        // Total of Schedule CG - Cap Gain
        ITR2.ScheduleCGFor23.TotScheduleCGFor23 = (long)Math.Round(Conversion.Val((txtCGC3.Text) ?? ""));


        #region Set schedule 54
        // Deductions claimed                                                
        if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 | sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
        {
            // DeducClaimInfo is created only if at least one of the five deduction grids has rows;
            // the enclosing test uses |, so all five counts are read. Each section below builds
            // its own list only when its grid has rows, so an empty grid leaves that list unset.
            ITR2.ScheduleCGFor23.DeducClaimInfo = new ScheduleCGFor23Json.DeducClaimInfoJson();
            // Section 54
            if (sprCGDeduction54_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54 = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>(); // only add if there are rows

                for (int j = 0, loopTo11 = sprCGDeduction54_Sheet1.NonEmptyRowCount - 1; j <= loopTo11; j++)
                {
                    var DeductionClaimedL54 = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                    // A transfer date that IsDate accepts is reformatted with dashes; any other
                    // text, including empty, is sent as typed. The purchase and deposit dates
                    // below have no such fallback and stay unset when they do not parse.
                    if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 0].Text)) // Date of Deducted Property Sale/Transfer
                    {
                        DeductionClaimedL54.DateofTransfer = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL54.DateofTransfer = sprCGDeduction54_Sheet1.Cells[j, 0].Text;
                    }
                    // Cost and deposited amounts are set only when non-zero, so a blank cell
                    // leaves the field unset instead of sending 0. AmtDeducted is always set, 0
                    // included.
                    if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 1].Value) != 0d) // Cost of the new residential house/residential house
                    {
                        DeductionClaimedL54.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 2].Text)) // Date of Purchased Property
                    {
                        DeductionClaimedL54.DateofPurchase = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                    }
                    if (Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 3].Value) != 0d) // Amount deposited under CGAS / Appropriated towards the purchase of house
                    {
                        DeductionClaimedL54.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 3].Value));
                    }
                    DeductionClaimedL54.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54_Sheet1.Cells[j, 4].Value)); // Amount utilised towards the purchase/construction of house (table) / Amount deducted
                    if (Information.IsDate(sprCGDeduction54_Sheet1.Cells[j, 5].Text)) // Date of Deposit in case of Capital Gain Account Scheme
                    {
                        DeductionClaimedL54.DepositDate = Conversions.ToDate(sprCGDeduction54_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                    }
                    // Case deduction us 54 Deposited in CGAS
                    DeductionClaimedL54.AccountNo = sprCGDeduction54_Sheet1.Cells[j, 6].Text; // Account Number - 16digit only - Not null if is in CGAS
                    // Account number and IFSC are copied as typed, with no length or format check,
                    // and are set even when empty.
                    DeductionClaimedL54.IFSC = sprCGDeduction54_Sheet1.Cells[j, 7].Text; // IFSC Code - Not null if is in CGAS
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Add(DeductionClaimedL54);
                } // End of Section 54
            }

            // Section 54B
            if (sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0)
            {
                // Section 54B follows the section 54 column layout, columns 0 to 7, with the
                // agricultural land cost in column 1 in place of the house cost.
                ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson>(); // only add if there are rows

                for (int j = 0, loopTo12 = sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1; j <= loopTo12; j++)
                {
                    var DeductionClaimedL54B = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson();
                    if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 0].Text)) // Date of Deducted Property Sale/Transfer
                    {
                        DeductionClaimedL54B.DateofTransfer = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL54B.DateofTransfer = sprCGDeduction54B_Sheet1.Cells[j, 0].Text;
                    }
                    if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 1].Value) != 0d) // Cost of the new Agriculture Land/Same Agriculture Land
                    {
                        DeductionClaimedL54B.CostofNewAgriLand = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 2].Text)) // Date of Acquisition of Property
                    {
                        DeductionClaimedL54B.DateofPurchase = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                    }
                    if (Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 3].Value) != 0d) // Amount deposited under CGAS / Appropriated towards the purchase of New Agriculture land
                    {
                        DeductionClaimedL54B.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 3].Value));
                    }
                    DeductionClaimedL54B.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54B_Sheet1.Cells[j, 4].Value)); // Amount utilised towards the purchase/construction of house (table) / Amount deducted
                    if (Information.IsDate(sprCGDeduction54B_Sheet1.Cells[j, 5].Text)) // Date of Deposit in case of Capital Gain Account Scheme
                    {
                        DeductionClaimedL54B.DepositDate = Conversions.ToDate(sprCGDeduction54B_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                    }
                    // Case deduction us 54B Deposited in CGAS
                    DeductionClaimedL54B.AccountNo = sprCGDeduction54B_Sheet1.Cells[j, 6].Text; // Account Number - 16digit only - Not null if is in CGAS
                    DeductionClaimedL54B.IFSC = sprCGDeduction54B_Sheet1.Cells[j, 7].Text; // IFSC Code - Not null if is in CGAS
                    // End of Section 54B
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Add(DeductionClaimedL54B);
                }
            }

            // Section 54EC
            if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
            {
                // Section 54EC rows have only four columns: transfer date, amount invested (set
                // only if non-zero), investment date and amount deducted.
                ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>(); // only add if there are rows
                for (int j = 0, loopTo13 = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; j <= loopTo13; j++)
                {
                    var DeductionClaimedL54EC = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson();
                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[j, 0].Text)) // Date of Deducted Property Sale/Transfer
                    {
                        DeductionClaimedL54EC.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL54EC.DateofTransfer = sprCGDeduction54EC_Sheet1.Cells[j, 0].Text;
                    }
                    if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 1].Value) != 0d) // Amount Invested
                    {
                        DeductionClaimedL54EC.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[j, 2].Text)) // Date of Investment
                    {
                        DeductionClaimedL54EC.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                    }
                    DeductionClaimedL54EC.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[j, 3].Value)); // Amount deducted
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(DeductionClaimedL54EC);
                } // End of Section 54EC
            }

            // Section 54F
            if (sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0)
            {
                // Section 54F reuses the section 54 record type DeducClaimDtls54n54FJson and the
                // same column layout, so a change to one layout affects the other.
                ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>(); // only add if there are rows
                for (int j = 0, loopTo14 = sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1; j <= loopTo14; j++)
                {
                    var DeductionClaimedL54F = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                    if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 0].Text)) // Date of Deducted Property Sale/Transfer
                    {
                        DeductionClaimedL54F.DateofTransfer = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL54F.DateofTransfer = sprCGDeduction54F_Sheet1.Cells[j, 0].Text;
                    }
                    if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 1].Value) != 0d) // Cost of the new residential house/residential house
                    {
                        DeductionClaimedL54F.CostofNewResHouse = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 2].Text)) // Date of Purchased Property
                    {
                        DeductionClaimedL54F.DateofPurchase = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                    }
                    if (Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 3].Value) != 0d) // Amount deposited under CGAS / Appropriated towards the purchase of house
                    {
                        DeductionClaimedL54F.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 3].Value));
                    }
                    DeductionClaimedL54F.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54F_Sheet1.Cells[j, 4].Value)); // Amount utilised towards the purchase/construction of house (table) / Amount deducted
                    if (Information.IsDate(sprCGDeduction54F_Sheet1.Cells[j, 5].Text)) // Date of Deposit in case of Capital Gain Account Scheme
                    {
                        DeductionClaimedL54F.DepositDate = Conversions.ToDate(sprCGDeduction54F_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                    }
                    // Case deduction us 54F Deposited in CGAS
                    DeductionClaimedL54F.AccountNo = sprCGDeduction54F_Sheet1.Cells[j, 6].Text; // Account Number - 16digit only - Not null if is in CGAS
                    DeductionClaimedL54F.IFSC = sprCGDeduction54F_Sheet1.Cells[j, 7].Text; // IFSC Code - Not null if is in CGAS
                    // End of Section 54F
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Add(DeductionClaimedL54F);
                }
            }
            // Section 115F - Foreign Assets NRI
            if (sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
            {
                // In section 115F rows, the invested amount is always written, even 0. Both the
                // transfer and investment dates fall back to the raw text when IsDate rejects
                // them.
                ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson>(); // only add if there are rows
                for (int j = 0, loopTo15 = sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1; j <= loopTo15; j++)
                {
                    var DeductionClaimedL115F = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson();
                    if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[j, 0].Text)) // Date of Deducted Property Sale/Transfer
                    {
                        DeductionClaimedL115F.DateofTransfer = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL115F.DateofTransfer = sprCGDeduction115F_Sheet1.Cells[j, 0].Text;
                    }
                    DeductionClaimedL115F.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[j, 1].Value)); // Amount Invested in Specified Asset
                    if (Information.IsDate(sprCGDeduction115F_Sheet1.Cells[j, 2].Text)) // Date of Investment
                    {
                        DeductionClaimedL115F.DateofInvestment = Conversions.ToDate(sprCGDeduction115F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeductionClaimedL115F.DateofInvestment = sprCGDeduction115F_Sheet1.Cells[j, 2].Text;
                    }
                    DeductionClaimedL115F.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction115F_Sheet1.Cells[j, 3].Value)); // Amount deducted
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Add(DeductionClaimedL115F);
                } // End of Section 115F
            }
            // The total deduction claimed comes from a text box, not from the rows above.
            ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim = (long)Math.Round(Conversion.Val(txtTotalDeductClaim.Text)); // Total Deduction Claimed
        }

        #endregion Set schedule 54
        #region Set LossSetOff - currYrLosses

        // The set-off table is read from sprCGSetOffLOsses. Row 0 holds current-year losses, rows
        // 1 to 6 the gain categories, row 7 the total set off and row 8 the loss left over.
        // Columns 3 to 6 feed StclSetoff20Per, StclSetoff30Per, StclSetoffAppRate and
        // StclSetoffDTAARate, and columns 7 and 8 feed LtclSetOff12_5Per and LtclSetOffDTAARate.
        // Column 2 is CurrYearIncome and column 9 is CurrYrCapGain.
        ITR2.ScheduleCGFor23.CurrYrLosses = new ScheduleCGFor23Json.CurrYrLossesJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.InLossSetOffJson();
        // Row 0 has no income or after-set-off values, so only columns 3 to 8 are read for it.
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
        // Short term cap gains 20% - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per = new ScheduleCGFor23Json.CurrYrLossesJson.InStcg20PerJson();
        // Each short-term gain row skips the column of its own loss category: row 1 reads columns
        // 2, 4, 5, 6 and 9 but not 3, row 2 skips 4, row 3 skips 5 and row 4 skips 6. Rows 1 to 4
        // read neither long-term loss column, 7 or 8.
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 9].Value));
        // Short term cap gains 30% - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per = new ScheduleCGFor23Json.CurrYrLossesJson.InStcg30PerJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 9].Value));
        // Short term cap gains Applicable Rate - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate = new ScheduleCGFor23Json.CurrYrLossesJson.InStcgAppRateJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 9].Value));
        // Short term cap gains DTAA Rate - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate = new ScheduleCGFor23Json.CurrYrLossesJson.InStcgDTAARateJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 9].Value));
        // Long term cap gains 12.5% - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per = new ScheduleCGFor23Json.CurrYrLossesJson.InLtcg12_5PerJson();
        // The long-term rows also read the short-term columns 3 to 6. Row 5 skips column 7 and row
        // 6 skips column 8, again leaving out the row's own category.
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
        // Long term cap gains DTAA Rate - Set off
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate = new ScheduleCGFor23Json.CurrYrLossesJson.InLtcgDTAARateJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
        // TotalLossSetOff - 0-30
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.TotLossSetOffJson();
        // Total set off and remaining loss, rows 7 and 8, read only the six loss columns 3 to 8.
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value));
        // Loss remaining to be set-off
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.LossRemainSetOffJson();
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
        ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));
        #endregion
        #region Set AccruOrRecOfCG - AccruOrRecOfCG

        // Set AccruOrRecOfCG_exceptVDA
        ITR2.ScheduleCGFor23.AccruOrRecOfCG = new ScheduleCGFor23Json.AccruOrRecOfCGJson();
        // ShortTermUnder20Per
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per = new DateRangeTypeJson();
        // The accrual table sprSetOffCY holds one category per row (0 to 6) and five period
        // buckets in columns 1 to 5. These are assigned in order to Upto15Of6, Upto15Of9,
        // Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3, and column 0 is not read.
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value));

        // ShortTermUnder30Per
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per = new DateRangeTypeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value));

        // ShortTermUnderAppRate
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate = new DateRangeTypeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value));

        // ShortTermUnderDTAARate 
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate = new DateRangeTypeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value));

        // LongTermUnder12_5P
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per = new DateRangeTypeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value));

        // LongTermUnderDTAARate
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate = new DateRangeTypeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value));

        // VDATrnsfGainsUnder30Per
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new DateRangeTypeJson();
        // The VDA row, row 6, uses the same five columns. All seven categories are always written,
        // as 0 when blank.
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new DateRangeTypeJson.DateRangeJson();
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value));
        ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value));
        #endregion
        #region Fill data STCG/LTCG under 112A
        // Schedule112A is attached only when its grid has rows. Otherwise ITR2.Schedule112A keeps
        // whatever it already held, since this method does not clear it.
        if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.Schedule112A = new Schedule112AJson();
            ITR2.Schedule112A.Schedule112ADtls = new List<Schedule112A115ADTypeJson>();
            for (short iRow = 0, loopTo16 = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo16; iRow++)
            {
                var objSchedule112A = new Schedule112A115ADTypeJson();
                // Column 0 is stored as ShareOnOrBefore and also decides below whether the share
                // count and price are filled. Column 1 is never read.
                objSchedule112A.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[iRow, 0].Value);
                objSchedule112A.ISINCode = Strings.Trim(sprCG112A_Sheet1.Cells[iRow, 2].Text);
                objSchedule112A.ShareUnitName = Strings.Trim(sprCG112A_Sheet1.Cells[iRow, 3].Text);
                // For rows whose column 0 value is AE, the count and per-unit price are left
                // unset; any other value fills them.
                if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[iRow, 0].Value, "AE", false))
                {
                    objSchedule112A.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 4].Value);
                    objSchedule112A.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 5].Value);
                }
                // Whole amounts are rounded to long. The count, the per-unit prices,
                // AcquisitionCost and ExpExclCnctTransfer are assigned straight from
                // Conversion.Val without rounding.
                objSchedule112A.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 6].Value));
                objSchedule112A.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 7].Value));
                objSchedule112A.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 8].Value);
                objSchedule112A.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 9].Value));
                objSchedule112A.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 10].Value);
                objSchedule112A.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 11].Value));
                objSchedule112A.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 12].Value);
                objSchedule112A.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 13].Value));
                objSchedule112A.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 14].Value));
                ITR2.Schedule112A.Schedule112ADtls.Add(objSchedule112A);
            }
            // The schedule totals come from text boxes beside the grid, not from summing the rows
            // above.
            ITR2.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(txtSaleValue112A.Text));
            ITR2.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text));
            ITR2.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(txtAcquisitionCost112A.Text));
            ITR2.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text));
            ITR2.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text));
            ITR2.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text));
            ITR2.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(txtDeductions112A.Text));
            ITR2.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(txtBalance112A.Text));
            ITR2.Schedule112A.TotalBalance112A = (long)Math.Round(Conversion.Val(txtTot112A.Text));
        }
        // Schedule115AD uses the same row type and column layout as 112A, including the AE rule.
        // It is attached only when its own grid has rows; otherwise ITR2.Schedule115AD keeps
        // whatever it held.
        if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
        {
            ITR2.Schedule115AD = new Schedule115ADJson();
            ITR2.Schedule115AD.Schedule115ADDtls = new List<Schedule112A115ADTypeJson>();
            for (short iRow = 0, loopTo17 = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1); iRow <= loopTo17; iRow++)
            {
                var objSchedule115AD = new Schedule112A115ADTypeJson();
                objSchedule115AD.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[iRow, 0].Value);
                objSchedule115AD.ISINCode = Strings.Trim(sprCG115AD_Sheet1.Cells[iRow, 2].Text);
                objSchedule115AD.ShareUnitName = Strings.Trim(sprCG115AD_Sheet1.Cells[iRow, 3].Text);
                if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[iRow, 0].Value, "AE", false))
                {
                    objSchedule115AD.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 4].Value);
                    objSchedule115AD.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 5].Value);
                }
                objSchedule115AD.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 6].Value));
                objSchedule115AD.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 7].Value));
                objSchedule115AD.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 8].Value);
                objSchedule115AD.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 9].Value));
                objSchedule115AD.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 10].Value);
                objSchedule115AD.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 11].Value));
                objSchedule115AD.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 12].Value);
                objSchedule115AD.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 13].Value));
                objSchedule115AD.Balance = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 14].Value));
                ITR2.Schedule115AD.Schedule115ADDtls.Add(objSchedule115AD);
            }
            ITR2.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(txtSaleValue115AD.Text));
            ITR2.Schedule115AD.CostAcqWithoutIndx115AD = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text));
            ITR2.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text));
            ITR2.Schedule115AD.LTCGBeforelowerB1B2115AD = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text));
            ITR2.Schedule115AD.FairMktValueCapAst115AD = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text));
            ITR2.Schedule115AD.ExpExclCnctTransfer115AD = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text));
            ITR2.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(txtDeductions115AD.Text));
            ITR2.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(txtBalance115AD.Text));
            ITR2.Schedule115AD.TotalBalance115AD = (long)Math.Round(Conversion.Val(txtTot115AD.Text));
        }
        #endregion
    }

}
