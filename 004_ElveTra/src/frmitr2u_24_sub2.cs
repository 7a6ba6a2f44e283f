/*
 * Turns the values entered on this form's grids and text boxes into the capital-gains part of an
 * ITR2Json object. A single method reads the grids in a fixed order: short-term gains, long-term
 * gains, the deduction-claim grids, the current-year loss set-off grid, the accrual date-range
 * grid, and the per-scrip rows for Schedule112A and Schedule115AD. Almost every number passes
 * through Conversion.Val and Math.Round into a long, so blank or non-numeric cells become 0
 * instead of failing. Repeating sections are built only when a gate cell or a row count shows
 * data. Child rows in secondary grids are tied to a property column by a one-based property
 * number.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System;
using System.Collections.Generic;
using System.Runtime.CompilerServices;
using System.Runtime.InteropServices;
using System.Windows.Forms;
using OpenQA.Selenium;
using OpenQA.Selenium.Support.Events;
using BriteRex.API21;
using static BriteRex.API21.ITR2U_24MainJson.ITRJson;
namespace ElveTra
{
    public partial class frmITR2U_24 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Builds ITR2.ScheduleCGFor23 from scratch, and builds ITR2.Schedule112A and
        /// ITR2.Schedule115AD only when their grids have rows; the ITR2 variable itself is never
        /// reassigned. ScheduleCGFor23 is replaced on entry, so figures from an earlier call are
        /// dropped. Schedule112A and Schedule115AD keep whatever they held before when their grids
        /// are empty. The statements here only read form state and write nothing back to any grid
        /// or text box.
        /// </summary>
        private void GenerateScheduleCGFor23(ref ITR2Json ITR2)
        {
            // Every nested section below hangs off this new instance, so the order matters:
            // ScheduleCGFor23 and ShortTermCapGainFor23 must exist before any later assignment
            // dereferences them.
            ITR2.ScheduleCGFor23 = new ScheduleCGFor23Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23 = new ScheduleCGFor23Json.ShortTermCapGainFor23Json();
            // col has two roles. It walks the property columns of sprSTCGLand in the first loop.
            // After being set back to 4 further down, it is the single data column read from
            // sprSTCG and sprLTCG for the rest of the method.
            int col;

            // eqType, proviso and nri are declared here but each is created only once, later.
            // Their JSON sections are lists, yet this method gives each of them exactly one entry.
            ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson eqType;

            ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson proviso;

            ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson nri;

            // The whole short-term land-and-building block is entered only if column 4, the first
            // property column, has a non-zero row 4 (FullConsideration50C) or row 9 (TotalDedn).
            // If column 4 is zero in both rows, SaleofLandBuild is never created, even when later
            // columns hold figures. The single `|` evaluates both Val calls; with plain booleans
            // the result equals `||`.
            if ((Conversion.Val(sprSTCGLand_Sheet1.Cells[4, 4].Value)) != 0d | (Conversion.Val(sprSTCGLand_Sheet1.Cells[9, 4].Value)) != 0d)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls = new List<ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();

                // The bound is the sheet's full column count, not a count of filled columns. Every
                // column from 4 to the last is visited and filtered by the test inside the loop.
                // Example: ColumnCount 7 visits columns 4, 5 and 6, which are property numbers 1,
                // 2 and 3.
                short loopTo = (short)(sprSTCGLand_Sheet1.ColumnCount - 1);
                for (col = 4; col <= loopTo; col += (short)1)
                {
                    // A column becomes a property entry when row 4 or row 9 is not equal to 0.
                    // CompareObjectNotEqual follows Visual Basic rules, under which an empty cell
                    // (Nothing) compares equal to 0, so blank columns are skipped. This test uses
                    // the raw cell objects, while the gate above uses Val.
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[4, (int)col].Value, 0, false), Operators.CompareObjectNotEqual(sprSTCGLand_Sheet1.Cells[9, (int)col].Value, 0, false))))
                    {
                        ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson stcgLandBldg = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        // A date is emitted only when the cell text passes IsDate, which follows
                        // the current culture's date rules. The date is then rewritten as
                        // yyyy-MM-dd, so a sale on 5 March 2023 becomes "2023-03-05". Text that
                        // does not parse leaves DateofPurchase or DateofSale unset instead of
                        // raising an error.
                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[14, (int)col].Text))
                        {
                            stcgLandBldg.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, (int)col].Text), "yyyy-MM-dd");
                        }

                        if (Information.IsDate(sprSTCGLand_Sheet1.Cells[15, (int)col].Text))
                        {
                            stcgLandBldg.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, (int)col].Text), "yyyy-MM-dd");
                        }

                        // Rows 2 to 12 of the column map one to one onto the JSON amounts; row 5
                        // is not read. Val turns a blank or non-numeric cell into 0. Math.Round
                        // then rounds halves to the nearest even whole number before the cast to
                        // long: 1234.5 becomes 1234 and 1235.5 becomes 1236.
                        stcgLandBldg.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, (int)col].Value));
                        stcgLandBldg.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, (int)col].Value));
                        stcgLandBldg.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, (int)col].Value));
                        stcgLandBldg.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, (int)col].Value));
                        stcgLandBldg.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, (int)col].Value));
                        stcgLandBldg.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, (int)col].Value));
                        stcgLandBldg.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, (int)col].Value));
                        stcgLandBldg.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, (int)col].Value));
                        stcgLandBldg.DeductionUs54B = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, (int)col].Value));
                        stcgLandBldg.STCGonImmvblPrprty = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, (int)col].Value));

                        // Buyers live in a separate grid, one row per buyer, keyed by property
                        // number. The transfer list is created whenever that grid has any rows at
                        // all. A property with no matching buyer therefore still carries an empty
                        // TrnsfImmblPrprtyDtls list.
                        if (sprSTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            stcgLandBldg.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                            stcgLandBldg.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            short loopTo1 = (short)(sprSTCGBuyer_Sheet1.NonEmptyRowCount - 1);
                            for (short j = 0; j <= loopTo1; j = (short)(j + 1))
                            {
                                // Column 0 of a buyer row holds the one-based property number,
                                // compared with col - 3. Property column 4 matches buyer rows
                                // numbered 1, and column 5 matches rows numbered 2. Several buyers
                                // may share a number; they are all added, in grid order.
                                if (Operators.ConditionalCompareObjectEqual(sprSTCGBuyer_Sheet1.Cells[j, 0].Value, col - 3, false))
                                {
                                    TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson immoProperty = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    immoProperty.NameOfBuyer = sprSTCGBuyer_Sheet1.Cells[j, 1].Text;
                                    // The buyer's PAN and Aadhaar are copied only when their text
                                    // has exactly 10 and 12 characters respectively. Any other
                                    // length, including empty, leaves the field unset. Only the
                                    // length is checked, so any 10-character text passes as a PAN.
                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[j, 2].Text) == 10)
                                    {
                                        immoProperty.PANofBuyer = sprSTCGBuyer_Sheet1.Cells[j, 2].Text;
                                    }

                                    if (Strings.Len(sprSTCGBuyer_Sheet1.Cells[j, 3].Text) == 12)
                                    {
                                        immoProperty.AaadhaarOfBuyer = sprSTCGBuyer_Sheet1.Cells[j, 3].Text;
                                    }

                                    // The share keeps two decimal places, so 33.3333 becomes
                                    // 33.33, while Amount and PinCode are rounded to whole
                                    // numbers. PinCode is read from the displayed text rather than
                                    // the cell value, and Val of an empty text gives 0.
                                    immoProperty.PercentageShare = Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[j, 4].Value), 2);

                                    immoProperty.Amount = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[j, 5].Value));
                                    immoProperty.AddressOfProperty = sprSTCGBuyer_Sheet1.Cells[j, 6].Text;
                                    immoProperty.PinCode = (long)Math.Round(Conversion.Val(sprSTCGBuyer_Sheet1.Cells[j, 7].Text));
                                    // The state name is converted through EncodeState. CountryCode
                                    // gets the fixed code "91" for every state text except the
                                    // exact, case-sensitive string "FOREIGN", in which case it is
                                    // left unset.
                                    immoProperty.StateCode = EncodeState(sprSTCGBuyer_Sheet1.Cells[j, 8].Text);
                                    if (!string.Equals(sprSTCGBuyer_Sheet1.Cells[j, 8].Text, "FOREIGN"))
                                    {
                                        immoProperty.CountryCode = "91";
                                    }

                                    stcgLandBldg.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(immoProperty);
                                }
                            }
                        }

                        // Each kept column adds one entry, in column order. Entry positions
                        // therefore follow property numbers only while no earlier column was
                        // skipped. Example: if columns 4 and 6 are kept and 5 is not, the list has
                        // two entries, and the second one's buyers are those numbered 3.
                        ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls.Add(stcgLandBldg);
                    }
                }
            }

            // The equity and fund-unit section is always written, as a list holding a single entry
            // taken from column 4 of sprSTCG.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT =
               new List<ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson>();
            eqType = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.EquityMFonSTTJson();
            eqType.EquityMFonSTTDtls = new EquityOrUnitSec94TypeMFonSTTJson();
            eqType.EquityMFonSTTDtls.DeductSec48 = new DeductSec48Json();
            // Setting col to 4 is required. The land loop leaves col one past the last property
            // column, and when that block was skipped col was never assigned at all. Every later
            // read of sprSTCG and sprLTCG uses this value.
            col = 4;
            // Row 1 gives full consideration, rows 3 to 6 the four DeductSec48 cost lines, and
            // rows 7 to 9 balance, loss and gain. Row 2 is not read.
            eqType.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[3, col].Value));
            eqType.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[4, col].Value));
            eqType.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, col].Value));
            eqType.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[6, col].Value));
            eqType.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, col].Value));
            eqType.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, col].Value));
            eqType.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, col].Value));
            eqType.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT.Add(eqType);

            // The section code depends on the exact label shown in row 0. Only that one text
            // selects "5AD1biip". Any other text falls to "1A", including an empty cell or the
            // same label with different case or spacing.
            if (string.Equals(sprSTCG_Sheet1.Cells[0, col].Text, "115AD(1)(b)(ii) (For foreign Institutional Investor)"))
            {
                eqType.MFSectionCode = "5AD1biip";
            }
            else
            {
                eqType.MFSectionCode = "1A";
            }

            // Rows 11 and 12 of sprSTCG give the two single NRI amounts; rows 13 and 14 are not
            // read.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl = new ScheduleCGFor23Json.ShortTermCapGainFor23Json.NRITransacSec48DtlJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, col].Value));
            // NRISecur115AD takes rows 15 to 19 for the unquoted-share and consideration figures
            // and rows 21 to 27 for deductions, balance, loss and gain; row 20 is not read.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD = new EquityOrUnitSec94TypeJson();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[16, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[17, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48 = new DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[23, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, col].Value));

            // SaleOnOtherAssets repeats the NRISecur115AD layout exactly 15 rows lower: row 30
            // corresponds to row 15, row 36 to row 21, and row 35 is the unread gap.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets = new EquityOrUnitSec94TypeJson();

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[31, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[32, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48 = new DeductSec48Json();
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[38, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, col].Value));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, col].Value));
            // Row 43 holds a Yes/No/NA choice that is mapped to a one-letter flag. Matching is
            // exact and case-sensitive: "Yes" gives "Y"; "NO" or "No" gives "N"; "NA", "yes", an
            // empty cell or any other text gives "X". The NA branch and the final else set the
            // same value.
            string unutilzedFlagSTCG = sprSTCG_Sheet1.Cells[43, col].Text;
            if (string.Equals(unutilzedFlagSTCG, "Yes"))
            {
                {
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "Y";
                }
            }

            else if (string.Equals(unutilzedFlagSTCG, "NO") || string.Equals(unutilzedFlagSTCG, "No"))
            {
                {
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "N";
                }
            }

            else if (string.Equals(unutilzedFlagSTCG, "NA"))
            {
                {
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
                }
            }
            else
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag = "X";
            }

            // Precedence matters here: `|` binds tighter than `&&`, so the test reads rows > 0 &&
            // (row 0 column 3 > 0 | row 0 column 4 > 0). Only the first row is checked. When it
            // shows a positive amount, every non-empty row is exported, including later rows whose
            // amounts are zero.
            if (sprSTCG1_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprSTCG1_Sheet1.Cells[0, 3].Value) > 0d | Conversion.Val(sprSTCG1_Sheet1.Cells[0, 4].Value) > 0d)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg = new UnutilizedCgPrvYrStcgJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson>();

                short loopTo2 = (short)(sprSTCG1_Sheet1.NonEmptyRowCount - 1);
                for (short m = 0; m <= loopTo2; m = (short)(m + 1))
                {
                    UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson unutilizedCygPrvStcy = new UnutilizedCgPrvYrStcgJson.UnutilizedCgPrvYrDtlsJson();
                    // Each row maps five columns: transfer year text, section claimed, acquisition
                    // year, amount utilised and amount unutilised.
                    unutilizedCygPrvStcy.PrvYrInWhichAsstTrnsfrd = sprSTCG1_Sheet1.Cells[m, 0].Text;
                    unutilizedCygPrvStcy.SectionClmd = sprSTCG1_Sheet1.Cells[m, 1].Text;
                    // Only the first four characters of the acquisition-year text are sent, so
                    // "2019-20" becomes "2019". A shorter text is passed through whole, since
                    // Strings.Left does not pad.
                    unutilizedCygPrvStcy.YrInWhichAssetAcq = Strings.Left(sprSTCG1_Sheet1.Cells[m, 2].Text, 4);
                    unutilizedCygPrvStcy.AmtUtilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[m, 3].Value));
                    unutilizedCygPrvStcy.AmtUnutilized = (long)Math.Round(Conversion.Val(sprSTCG1_Sheet1.Cells[m, 4].Value));
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(unutilizedCygPrvStcy);
                }
            }

            // Rows 45 to 50 carry single deemed and pass-through amounts; row 44 is not read. Each
            // field is always written, as 0 when the cell is blank.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[45, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[46, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[48, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[49, col].Value));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, col].Value));

            // `&` on booleans evaluates both sides, but the result equals `&&`. The treaty rows
            // are exported only when the grid has rows and the total in txtTotalSTCGDTAA is
            // positive. A zero or negative total suppresses the whole list even when rows exist.
            if (sprSTCG2_Sheet1.NonEmptyRowCount > 0 & Conversion.Val(this.txtTotalSTCGDTAA.Text) > 0d)
            {
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA = new NRITaxUsDTAAStcgTypeJson();
                ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls = new List<NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson>();
                short loopTo3 = (short)(sprSTCG2_Sheet1.NonEmptyRowCount - 1);
                for (short m = 0; m <= loopTo3; m = (short)(m + 1))
                {
                    NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson nridtaandtl = new NRITaxUsDTAAStcgTypeJson.NRIDTAADtlsJson();
                    // Columns map as follows: 0 amount, 1 item, 2 country name, 3 country code, 4
                    // article, 5 treaty rate, 6 certificate flag, 7 Act section, 8 and 9 the other
                    // two rates. Rates keep two decimals and are stored as float; amounts are
                    // longs.
                    nridtaandtl.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[m, 0].Value));
                    nridtaandtl.ItemNoincl = sprSTCG2_Sheet1.Cells[m, 1].Text;
                    nridtaandtl.CountryName = sprSTCG2_Sheet1.Cells[m, 2].Text;
                    nridtaandtl.CountryCodeExcludingIndia = sprSTCG2_Sheet1.Cells[m, 3].Text;
                    nridtaandtl.DTAAarticle = sprSTCG2_Sheet1.Cells[m, 4].Text;
                    nridtaandtl.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[m, 5].Value), 2);
                    // The residency-certificate flag is filled only when the country-code cell has
                    // text. It is the first character of column 6, so "Yes" becomes "Y" and "No"
                    // becomes "N". With no country code, the flag is set to the empty string
                    // rather than left unset.
                    if (!string.Equals(sprSTCG2_Sheet1.Cells[m, 3].Text, ""))
                    {
                        nridtaandtl.TaxRescertifiedFlag = Strings.Left(sprSTCG2_Sheet1.Cells[m, 6].Text, 1);
                    }
                    else
                    {
                        nridtaandtl.TaxRescertifiedFlag = "";
                    }

                    nridtaandtl.SecITAct = sprSTCG2_Sheet1.Cells[m, 7].Text;
                    nridtaandtl.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[m, 8].Value), 2);
                    nridtaandtl.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG2_Sheet1.Cells[m, 9].Value), 2);
                    ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Add(nridtaandtl);
                }
            }

            // These totals come from text boxes, not from summing grid rows, so they carry
            // whatever the form last displayed.
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(this.txtSTCGNotChargeableToTaxDTAA.Text));
            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Conversion.Val(this.txtSTCGSpecialRateIndiaDTAA.Text));

            ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG = (long)Math.Round(Conversion.Val(this.txtTotalCGSTCG.Text));
            // The long-term land grid has one more row than the short-term one (an indexed-cost
            // row), which shifts later rows down by one. Row 10 here is TotalDedn, where the
            // short-term grid used row 9.
            ITR2.ScheduleCGFor23.LongTermCapGain23 = new ScheduleCGFor23Json.LongTermCapGain23Json();
            short n;
            ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson landBldg;
            // The loop bound is computed before the gate. As in the short-term grid, the block
            // runs only if column 4 has a non-zero row 4 or row 10. Within it, each column is kept
            // on the same two-row test, and blank cells compare equal to 0.
            short loopTo4 = (short)(sprLTCGLand_Sheet1.ColumnCount - 1);
            if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, 4].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, 4].Value, 0, false))))
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                for (n = 4; n <= loopTo4; n = (short)(n + 1))
                {
                    if (Conversions.ToBoolean(Operators.OrObject(Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[4, (int)n].Value, 0, false), Operators.CompareObjectNotEqual(sprLTCGLand_Sheet1.Cells[10, (int)n].Value, 0, false))))
                    {
                        landBldg = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                        // Rows 2 to 13 map onto the fields, with row 5 not read. AquisitCostIndex
                        // comes from row 7 and ImproveCost from row 8.
                        landBldg.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, (int)n].Value));
                        landBldg.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, (int)n].Value));
                        landBldg.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, (int)n].Value));
                        landBldg.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, (int)n].Value));
                        landBldg.AquisitCostIndex = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, (int)n].Value));
                        landBldg.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[8, (int)n].Value));
                        // Itemised improvements are attached only when the improvement total in
                        // row 8 is non-zero. They come from the dtLTCG_Improve table: "col1" holds
                        // the one-based property number (n - 3), "col2" the cost, "col3" the date
                        // text and "col4" the indexed cost.
                        if (Conversion.Val(sprLTCGLand_Sheet1.Cells[8, (int)n].Value) != 0d)
                        {
                            landBldg.CostOfImprovements = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                            // Srno numbers improvements per property from 1, counting only
                            // matching rows. Example: table rows with col1 values 1, 2, 1 give
                            // property 1 two entries (slno 1 and 2) and property 2 one entry (slno
                            // 1).
                            short Srno = 1;
                            landBldg.CostOfImprovements.CostOfImprovementsDtls = new List<ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                            short loopTo5 = (short)(this.dtLTCG_Improve.Rows.Count - 1);
                            for (short j = 0; j <= loopTo5; j = (short)(j + 1))
                            {
                                // A DBNull cell's ToString is an empty string, which Val turns
                                // into 0. Property numbers start at 1, so such rows never match.
                                // The "col3" date is sent as stored, without the yyyy-MM-dd
                                // rewrite used for purchase and sale dates.
                                if (Conversion.Val(this.dtLTCG_Improve.Rows[j]["col1"].ToString()) == n - 3)
                                {
                                    ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson cost = new ScheduleCGFor23Json.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                    cost.slno = Srno;
                                    cost.ImproveCost = (long)Math.Round(Conversion.Val(this.dtLTCG_Improve.Rows[j]["col2"].ToString()));
                                    cost.ImproveDate = this.dtLTCG_Improve.Rows[j]["col3"].ToString();
                                    cost.CostOfImpIndex = (long)Math.Round(Conversion.Val(this.dtLTCG_Improve.Rows[j]["col4"].ToString()));
                                    landBldg.CostOfImprovements.CostOfImprovementsDtls.Add(cost);
                                    Srno = (short)(Srno + 1);
                                }
                            }
                        }

                        landBldg.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, (int)n].Value));
                        landBldg.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, (int)n].Value));
                        landBldg.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, (int)n].Value));
                        // The exemption list is created for every kept property, even when
                        // sprLTCGDeduct1 has no rows for it, so it may serialise empty. Rows match
                        // on column 0 = n - 3, with the section code in column 1 and the amount in
                        // column 2.
                        landBldg.ExemptionOrDednUs54 = new ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson();
                        landBldg.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls =
                            new List<ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson>();
                        short loopTo6 = (short)(this.sprLTCGDeduct1_Sheet1.NonEmptyRowCount - 1);
                        for (short j = 0; j <= loopTo6; j = (short)(j + 1))
                        {
                            if (Conversion.Val(this.sprLTCGDeduct1_Sheet1.Cells[j, 0].Value) == n - 3)
                            {
                                ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson exempion =
                                    new ScheduleCGFor23Json.LongTermCapGain23Json.ExemptionOrDednUs54SaleLandTypeJson.ExemptionOrDednUs54DtlsJson();
                                exempion.ExemptionSecCode = this.sprLTCGDeduct1_Sheet1.Cells[j, 1].Text;
                                exempion.ExemptionAmount = (long)Math.Round(Conversion.Val(this.sprLTCGDeduct1_Sheet1.Cells[j, 2].Value));
                                landBldg.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exempion);
                            }
                        }

                        // ExemptionGrandTotal is taken from the land grid's row 12, not summed
                        // from the exemption rows just added. The gain itself comes from row 13.
                        landBldg.ExemptionOrDednUs54.ExemptionGrandTotal =
                            (long)Math.Round(Conversion.Val(
                            sprLTCGLand_Sheet1.Cells[12, (int)n].Value));
                        landBldg.LTCGonImmvblPrprty =
                            (long)Math.Round(Conversion.Val(
                            sprLTCGLand_Sheet1.Cells[13, (int)n].Value));
                        // Long-term buyers come from sprLTCGBuyer with the same column layout and
                        // rules as the short-term buyer grid: PAN kept only at 10 characters,
                        // Aadhaar only at 12, a two-decimal share, and "91" as CountryCode unless
                        // the state is exactly "FOREIGN". Matching uses Val on column 0, where the
                        // short-term loop compares the raw object.
                        if (this.sprLTCGBuyer_Sheet1.NonEmptyRowCount > 0)
                        {
                            landBldg.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                            landBldg.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls =
                                new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();

                            short loopTo7 = (short)(this.sprLTCGBuyer_Sheet1.NonEmptyRowCount - 1);
                            for (short j = 0; j <= loopTo7; j = (short)(j + 1))
                            {
                                if (Conversion.Val(this.sprLTCGBuyer_Sheet1.Cells[j, 0].Value) ==
                                    n - 3)
                                {
                                    TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson Immoproperty =
                                        new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    Immoproperty.NameOfBuyer = this.sprLTCGBuyer_Sheet1.Cells[j, 1].Text;
                                    if (Strings.Len(this.sprLTCGBuyer_Sheet1.Cells[j, 2].Text) == 10)
                                    {
                                        Immoproperty.PANofBuyer = this.sprLTCGBuyer_Sheet1.Cells[j, 2].Text;
                                    }

                                    if (Strings.Len(this.sprLTCGBuyer_Sheet1.Cells[j, 3].Text) == 12)
                                    {
                                        Immoproperty.AaadhaarOfBuyer = this.sprLTCGBuyer_Sheet1.Cells[j, 3].Text;
                                    }

                                    Immoproperty.PercentageShare = Math.Round(Conversion.Val(this.sprLTCGBuyer_Sheet1.Cells[j, 4].Value), 2);
                                    Immoproperty.Amount = (long)Math.Round(Conversion.Val(this.sprLTCGBuyer_Sheet1.Cells[j, 5].Value));
                                    Immoproperty.AddressOfProperty = this.sprLTCGBuyer_Sheet1.Cells[j, 6].Text;
                                    Immoproperty.PinCode = (long)Math.Round(Conversion.Val(this.sprLTCGBuyer_Sheet1.Cells[j, 7].Text));
                                    Immoproperty.StateCode = EncodeState(this.sprLTCGBuyer_Sheet1.Cells[j, 8].Text);
                                    if (!string.Equals(this.sprLTCGBuyer_Sheet1.Cells[j, 8].Text, "FOREIGN"))
                                    {
                                        Immoproperty.CountryCode = "91";
                                    }

                                    landBldg.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(Immoproperty);
                                }
                            }
                        }

                        // Long-term dates sit in rows 15 and 16, one row lower than in the
                        // short-term grid. They follow the same parse-then-rewrite rule, and text
                        // that does not parse leaves the date unset.
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[15, (int)n].Text))
                        {
                            landBldg.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[15, (int)n].Text), "yyyy-MM-dd");
                        }

                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, (int)n].Text))
                        {
                            landBldg.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, (int)n].Text), "yyyy-MM-dd");
                        }

                        ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls.Add(landBldg);
                    }
                }
            }

            // Every remaining long-term figure comes from column 4 of sprLTCG, because col is
            // still 4. Bonds and debentures take rows 1 and 3 to 9, with row 8 as the 54F
            // deduction; row 2 is not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr =
                new ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[1, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48 =
                new DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[3, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[4, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[5, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[6, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[7, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[8, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[9, col].Value));

            // This is again a one-entry list. Only the exact GDR label in row 10 selects "5ACA1b";
            // every other text, blank included, selects "22". Amounts come from rows 11 and 13 to
            // 19, the bonds layout shifted down by 10 rows.
            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable =
               new List<ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson>();
            proviso = new ScheduleCGFor23Json.LongTermCapGain23Json.Proviso112ApplicableJson();
            if (string.Equals(
                this.sprLTCG_Sheet1.Cells[10, col].Text, "GDR Of an Indian company reffered In sec.115ACA"))
            {
                proviso.Proviso112SectionCode = "5ACA1b";
            }
            else
            {
                proviso.Proviso112SectionCode = "22";
            }

            proviso.Proviso112Applicabledtls =
                new ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeDebn112Json();

            proviso.Proviso112Applicabledtls.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, col].Value));
            proviso.Proviso112Applicabledtls.DeductSec48 =
                new DeductSec48Json();
            proviso.Proviso112Applicabledtls.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, col].Value));
            proviso.Proviso112Applicabledtls.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[14, col].Value));
            proviso.Proviso112Applicabledtls.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[15, col].Value));
            proviso.Proviso112Applicabledtls.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[16, col].Value));

            proviso.Proviso112Applicabledtls.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, col].Value));
            proviso.Proviso112Applicabledtls.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[18, col].Value));

            proviso.Proviso112Applicabledtls.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable.Add(proviso);
            // Only three fields of this equity section are written, from rows 31, 33 and 34. Rows
            // 20 to 30, 32 and 35 of sprLTCG are not read anywhere in this method.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A =
                new ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG =
                (long)Math.Round(Conversion.Val(
                sprLTCG_Sheet1.Cells[31, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F =
                (long)Math.Round(Conversion.Val(
                sprLTCG_Sheet1.Cells[33, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[34, col].Value));
            // Rows 36 to 38 give the three NRI proviso amounts in the order assigned.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 =
                new ScheduleCGFor23Json.LongTermCapGain23Json.NRIProvisoSec48Json();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit =
                (long)Math.Round(Conversion.Val(
                sprLTCG_Sheet1.Cells[36, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F =
                (long)Math.Round(Conversion.Val(
                sprLTCG_Sheet1.Cells[37, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG =
                (long)Math.Round(Conversion.Val(
                sprLTCG_Sheet1.Cells[38, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 =
                new ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls =
                new List<ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson>();

            nri = new ScheduleCGFor23Json.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson();
            // An empty row 39 yields the default section code "21ciii". Any other text is passed
            // through unchanged as the code. The amounts then come from rows 41 to 45 and 47 to
            // 53; row 40 and row 46 are not read.
            nri.SectionCode =
                string.Equals(sprLTCG_Sheet1.Cells[39, col].Text , "") ? "21ciii" : sprLTCG_Sheet1.Cells[39, col].Text;
            nri.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[41, col].Value));

            nri.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[42, col].Value));

            nri.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[43, col].Value));

            nri.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[44, col].Value));

            nri.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[45, col].Value));

            nri.DeductSec48 =
                new DeductSec48Json();
            nri.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[47, col].Value));
            nri.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[48, col].Value));
            nri.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[49, col].Value));
            nri.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[50, col].Value));
            nri.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, col].Value));

            nri.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[52, col].Value));

            nri.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(nri);
            // The NRI equity section takes rows 65, 67 and 68, the same 31, 33, 34 pattern as the
            // resident block shifted down by 34 rows.
            ITR2.ScheduleCGFor23.
                LongTermCapGain23.NRISaleOfEquityShareUs112A =
                new ScheduleCGFor23Json.LongTermCapGain23Json.EquityShareUs112AJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, col].Value));

            // The foreign-asset figures are six consecutive rows, 70 to 75, taken in the order the
            // assignments appear.
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset =
                new ScheduleCGFor23Json.LongTermCapGain23Json.NRISaleofForeignAssetJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[70, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115 =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[71, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleOtherSpecAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[73, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednOtherSpecAssetus115 =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[74, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalOtherthanSpecAsset =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[75, col].Value));
            // This block uses rows 78 to 90 with the same unquoted-share and DeductSec48 layout as
            // SaleOnOtherAssets in the short-term grid, plus a 54F deduction in row 89. Row 83 is
            // not read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA =
                new ScheduleCGFor23Json.LongTermCapGain23Json.EquityOrUnitSec54TypeJson();

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdRecvUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FairMrktValueUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdSec50CA =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdOthUnqshr =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullConsideration =
                (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[82, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48 =
                new DeductSec48Json();
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.AquisitCost =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[84, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ImproveCost =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[85, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ExpOnTrans =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[86, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.TotalDedn =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[87, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.BalanceCG =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[88, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductionUs54F =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[89, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.CapgainonAssets =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[90, col].Value));
            // Row 91 uses the same Yes/No/NA mapping as the short-term flag. The == operator on
            // strings is an ordinal, case-sensitive comparison like string.Equals, so "yes" falls
            // through to "X".
            string unutilzedFlagLTCG = this.sprLTCG_Sheet1.Cells[91, col].Text;
            if ((unutilzedFlagLTCG) == ("Yes"))
            {
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "Y";
                }
            }

            else if ((unutilzedFlagLTCG) == ("NO") || (unutilzedFlagLTCG) == ("No"))
            {
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "N";
                }
            }

            else if ((unutilzedFlagLTCG) == ("NA"))
            {
                {
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
                }
            }
            else
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag = "X";
            }

            // Unlike the short-term version, this gate looks only at row 0, column 4 of
            // sprDeduct7; it checks neither the row count nor column 3. When that cell is
            // positive, every non-empty row is exported. A first row with a utilised amount but a
            // zero unutilised amount leaves UnutilizedCg unset.
            if (Conversion.Val(this.sprDeduct7_Sheet1.Cells[0, 4].Value) > 0d)
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg =
                    new ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls =
                    new List<ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson>();

                // The layout matches the short-term rows: transfer year, section, acquisition year
                // cut to four characters, utilised amount and unutilised amount.
                short loopTo8 = (short)(sprDeduct7_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo8; j = (short)(j + 1))
                {
                    ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson unutilizedCygPrvltcy =
                        new ScheduleCGFor23Json.LongTermCapGain23Json.UnutilizedCgPrvYrLtcgJson.UnutilizedCgPrvYrDtlsJson();
                    unutilizedCygPrvltcy.PrvYrInWhichAsstTrnsfrd =
                        this.sprDeduct7_Sheet1.Cells[j, 0].Text;
                    unutilizedCygPrvltcy.SectionClmd =
                        this.sprDeduct7_Sheet1.Cells[j, 1].Text;
                    unutilizedCygPrvltcy.YrInWhichAssetAcq =
                        Strings.Left(this.sprDeduct7_Sheet1.Cells[j, 2].Text, 4);
                    unutilizedCygPrvltcy.AmtUtilized =
                        (long)Math.Round(Conversion.Val(
                            this.sprDeduct7_Sheet1.Cells[j, 3].Value));
                    unutilizedCygPrvltcy.AmtUnutilized =
                        (long)Math.Round(Conversion.Val(
                            this.sprDeduct7_Sheet1.Cells[j, 4].Value));
                    ITR2.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(unutilizedCygPrvltcy);
                }
            }

            // Rows 93 to 98 hold the long-term deemed and pass-through amounts; row 92 is not
            // read.
            ITR2.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[93, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[94, col].Value));
            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG =
                (long)Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[95, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A =
                (long)Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[96, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per =
                (long)Math.Round(Conversion.Val(this.sprLTCG_Sheet1.Cells[97, col].Value));

            ITR2.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per =
                (long)Math.Round(Conversion.Val(
                this.sprLTCG_Sheet1.Cells[98, col].Value));

            // The gate requires rows and a non-zero first amount, which may be negative. Each row
            // is then included only if its own amount is positive, so zero or negative rows are
            // skipped one by one.
            if (sprDeduct8_Sheet1.NonEmptyRowCount > 0 && Conversion.Val(sprDeduct8_Sheet1.Cells[0, 0].Value) != 0d)
            {
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA = new ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson();
                ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls =
                    new List<ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson>();
                short loopTo9 = (short)(sprDeduct8_Sheet1.NonEmptyRowCount - 1);
                for (short m = 0; m <= loopTo9; m = (short)(m + 1))
                {
                    if (Conversion.Val(sprDeduct8_Sheet1.Cells[m, 0].Value) > 0d)
                    {
                        ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson nridtaadtls = new ScheduleCGFor23Json.LongTermCapGain23Json.NRITaxUsDTAALtcgTypeJson.NRIDTAADtlsJson();
                        // DTAAamt converts the displayed text with Conversions.ToLong rather than
                        // Val, so it depends on that text being a number Conversions.ToLong
                        // accepts. The other amounts use Val, which yields 0 for text it cannot
                        // read. Rates keep two decimals as doubles, without the float cast used
                        // for short-term rows.
                        nridtaadtls.DTAAamt = Conversions.ToLong(sprDeduct8_Sheet1.Cells[m, 0].Text);
                        nridtaadtls.ItemNoincl = sprDeduct8_Sheet1.Cells[m, 1].Text;
                        nridtaadtls.CountryName = sprDeduct8_Sheet1.Cells[m, 2].Text;
                        nridtaadtls.CountryCodeExcludingIndia = sprDeduct8_Sheet1.Cells[m, 3].Text;
                        nridtaadtls.DTAAarticle = sprDeduct8_Sheet1.Cells[m, 4].Text;
                        nridtaadtls.RateAsPerTreaty = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[m, 5].Value), 2);
                        // The flag is "Y" only for the exact text "Yes" and "N" for anything else,
                        // blank included. The short-term rows instead take the first character and
                        // use the empty string when no country code is given.
                        nridtaadtls.TaxRescertifiedFlag = string.Equals(sprDeduct8_Sheet1.Cells[m, 6].Text, "Yes") ? "Y" : "N";
                        nridtaadtls.SecITAct = sprDeduct8_Sheet1.Cells[m, 7].Text;
                        nridtaadtls.RateAsPerITAct = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[m, 8].Value), 2);
                        nridtaadtls.ApplicableRate = Math.Round(Conversion.Val(sprDeduct8_Sheet1.Cells[m, 9].Value), 2);
                        ITR2.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls.Add(nridtaadtls);
                    }
                }
            }

            // The long-term totals and the overall capital-gains, VDA and schedule totals are read
            // from their text boxes, not recomputed here.
            ITR2.ScheduleCGFor23.LongTermCapGain23.
                TotalAmtNotTaxUsDTAALtcg =
                (long)Math.Round(Conversion.Val(this.txtLTCGNotChargeableTaxDTAA.Text));
            ITR2.ScheduleCGFor23.LongTermCapGain23.
                TotalAmtTaxUsDTAALtcg =
                (long)Math.Round(Conversion.Val(this.txtLTCGSpecialRateIndiaDTAA.Text));

            ITR2.ScheduleCGFor23.LongTermCapGain23.
                TotalLTCG =
                (long)Math.Round(Conversion.Val(this.txtTotalLTCG.Text));

            ITR2.ScheduleCGFor23.SumOfCGIncm =
                (long)Math.Round(Conversion.Val(this.txtTotalCG.Text));
            ITR2.ScheduleCGFor23.
                IncmFromVDATrnsf =
                (long)Math.Round(Conversion.Val(this.txttotVDA.Text));
            ITR2.ScheduleCGFor23.
                TotScheduleCGFor23 =
                (long)Math.Round(Conversion.Val(this.txtCGC3.Text));
            // Deduction details are built only when at least one of the five claim grids has rows.
            // Inside, each list is created only for a grid with rows, so a section with no rows
            // stays unset rather than empty. The `|` operators evaluate all five counts.
            if (this.sprCGDeduction54_Sheet1.NonEmptyRowCount > 0 |
                this.sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0 |
                this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0 |
                this.sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0 |
                this.sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.ScheduleCGFor23.DeducClaimInfo = new ScheduleCGFor23Json.DeducClaimInfoJson();
                if (this.sprCGDeduction54_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54 = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    int loopTo10 = (int)(this.sprCGDeduction54_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo10; j++)
                    {
                        ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson deducClaimDtls =
                            new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        // A transfer date that parses is rewritten as yyyy-MM-dd; otherwise the
                        // raw text, possibly empty, is sent unchanged. The purchase and deposit
                        // dates below are instead left unset when they do not parse.
                        if (Information.IsDate(this.sprCGDeduction54_Sheet1.Cells[j, 0].Text))
                            deducClaimDtls.DateofTransfer =
                                Conversions.ToDate(
                                    this.sprCGDeduction54_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        else
                            deducClaimDtls.DateofTransfer = this.sprCGDeduction54_Sheet1.Cells[j, 0].Text;

                        // The cost of the new asset and the deposited amount are set only when
                        // non-zero. AmtDeducted is always written, as 0 when blank. Account number
                        // and IFSC are copied as text with no checks.
                        if (Conversion.Val(
                            this.sprCGDeduction54_Sheet1.Cells[j, 1].Value) != 0d)
                            deducClaimDtls.CostofNewResHouse =
                                (long)Math.Round(Conversion.Val(
                                    this.sprCGDeduction54_Sheet1.Cells[j, 1].Value));

                        if (Information.IsDate(
                            this.sprCGDeduction54_Sheet1.Cells[j, 2].Text))
                            deducClaimDtls.DateofPurchase =
                                Conversions.ToDate(
                                    this.sprCGDeduction54_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");

                        if (Conversion.Val(
                            this.sprCGDeduction54_Sheet1.Cells[j, 3].Value) != 0d)
                            deducClaimDtls.AmtDeposited =
                                (long)Math.Round(Conversion.Val(
                                    this.sprCGDeduction54_Sheet1.Cells[j, 3].Value));
                        deducClaimDtls.AmtDeducted =
                            (long)Math.Round(Conversion.Val(
                                this.sprCGDeduction54_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(
                            this.sprCGDeduction54_Sheet1.Cells[j, 5].Text))
                            deducClaimDtls.DepositDate =
                                Conversions.ToDate(
                                    this.sprCGDeduction54_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");

                        deducClaimDtls.AccountNo =
                            this.sprCGDeduction54_Sheet1.Cells[j, 6].Text;
                        deducClaimDtls.IFSC =
                            this.sprCGDeduction54_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54.Add(deducClaimDtls);
                    }
                }

                // 54B rows share the eight-column layout of the 54 grid: transfer date, cost of
                // new land, purchase date, deposit, deduction, deposit date, account and IFSC. The
                // same set-only-when-present rules apply.
                if (this.sprCGDeduction54B_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson>();
                    int loopTo11 = (int)(this.sprCGDeduction54B_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo11; j++)
                    {
                        ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson deducClaimDtls =
                            new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54BJson();
                        if (Information.IsDate(this.sprCGDeduction54B_Sheet1.Cells[j, 0].Text))
                            deducClaimDtls.DateofTransfer =
                                Conversions.ToDate(
                                    this.sprCGDeduction54B_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        else
                            deducClaimDtls.DateofTransfer = this.sprCGDeduction54B_Sheet1.Cells[j, 0].Text;

                        if (Conversion.Val(
                            this.sprCGDeduction54B_Sheet1.Cells[j, 1].Value) != 0d)
                            deducClaimDtls.CostofNewAgriLand =
                                (long)Math.Round(Conversion.Val(
                                    this.sprCGDeduction54B_Sheet1.Cells[j, 1].Value));

                        if (Information.IsDate(
                            this.sprCGDeduction54B_Sheet1.Cells[j, 2].Text))
                            deducClaimDtls.DateofPurchase =
                                Conversions.ToDate(
                                    this.sprCGDeduction54B_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");

                        if (Conversion.Val(
                            this.sprCGDeduction54B_Sheet1.Cells[j, 3].Value) != 0d)
                            deducClaimDtls.AmtDeposited =
                                (long)Math.Round(Conversion.Val(
                                    this.sprCGDeduction54B_Sheet1.Cells[j, 3].Value));
                        deducClaimDtls.AmtDeducted =
                            (long)Math.Round(Conversion.Val(
                                this.sprCGDeduction54B_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(
                            this.sprCGDeduction54B_Sheet1.Cells[j, 5].Text))
                            deducClaimDtls.DepositDate =
                                Conversions.ToDate(
                                    this.sprCGDeduction54B_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                        deducClaimDtls.AccountNo =
                            this.sprCGDeduction54B_Sheet1.Cells[j, 6].Text;
                        deducClaimDtls.IFSC =
                            this.sprCGDeduction54B_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54B.Add(deducClaimDtls);
                    }
                }

                // The 54EC grid has only four columns: transfer date, amount invested (kept only
                // when non-zero), investment date (kept only when it parses) and deduction (always
                // written).
                if (this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson>();
                    int loopTo12 = (int)(this.sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo12; j++)
                    {
                        ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson dedClDtls =
                            new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54ECn115FJson();
                        if (Information.IsDate(this.sprCGDeduction54EC_Sheet1.Cells[j, 0].Text))
                            dedClDtls.DateofTransfer = Conversions.ToDate(this.sprCGDeduction54EC_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        else
                            dedClDtls.DateofTransfer = this.sprCGDeduction54EC_Sheet1.Cells[j, 0].Text;
                        if (Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[j, 1].Value) != 0d)
                            dedClDtls.AmtInvested = (long)Math.Round(Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[j, 1].Value));
                        if (Information.IsDate(this.sprCGDeduction54EC_Sheet1.Cells[j, 2].Text))
                            dedClDtls.DateofInvestment = Conversions.ToDate(this.sprCGDeduction54EC_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        dedClDtls.AmtDeducted = (long)Math.Round(Conversion.Val(this.sprCGDeduction54EC_Sheet1.Cells[j, 3].Value));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(dedClDtls);
                    }
                }

                // 54F rows reuse the DeducClaimDtls54n54FJson type and the same column layout and
                // rules as the 54 grid.
                if (this.sprCGDeduction54F_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson>();
                    int loopTo13 = (int)(this.sprCGDeduction54F_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo13; j++)
                    {
                        ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson dedcl54fDtls = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls54n54FJson();
                        if (Information.IsDate(this.sprCGDeduction54F_Sheet1.Cells[j, 0].Text))
                            dedcl54fDtls.DateofTransfer = Conversions.ToDate(this.sprCGDeduction54F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        else
                            dedcl54fDtls.DateofTransfer = this.sprCGDeduction54F_Sheet1.Cells[j, 0].Text;
                        if (Conversion.Val(this.sprCGDeduction54F_Sheet1.Cells[j, 1].Value) != 0d)
                            dedcl54fDtls.CostofNewResHouse = (long)Math.Round(Conversion.Val(this.sprCGDeduction54F_Sheet1.Cells[j, 1].Value));
                        if (Information.IsDate(this.sprCGDeduction54F_Sheet1.Cells[j, 2].Text))
                            dedcl54fDtls.DateofPurchase = Conversions.ToDate(this.sprCGDeduction54F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        if (Conversion.Val(this.sprCGDeduction54F_Sheet1.Cells[j, 3].Value) != 0d)
                            dedcl54fDtls.AmtDeposited = (long)Math.Round(Conversion.Val(this.sprCGDeduction54F_Sheet1.Cells[j, 3].Value));
                        dedcl54fDtls.AmtDeducted = (long)Math.Round(Conversion.Val(this.sprCGDeduction54F_Sheet1.Cells[j, 4].Value));
                        if (Information.IsDate(this.sprCGDeduction54F_Sheet1.Cells[j, 5].Text))
                            dedcl54fDtls.DepositDate = Conversions.ToDate(this.sprCGDeduction54F_Sheet1.Cells[j, 5].Text).ToString("yyyy-MM-dd");
                        dedcl54fDtls.AccountNo = this.sprCGDeduction54F_Sheet1.Cells[j, 6].Text;
                        dedcl54fDtls.IFSC = this.sprCGDeduction54F_Sheet1.Cells[j, 7].Text;
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs54F.Add(dedcl54fDtls);
                    }
                }

                // 115F rows differ from 54EC in two ways. AmtInvested is always written, even when
                // 0. An investment date that does not parse is sent as raw text instead of being
                // left unset.
                if (this.sprCGDeduction115F_Sheet1.NonEmptyRowCount > 0)
                {
                    ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F = new List<ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson>();
                    int loopTo14 = (int)(this.sprCGDeduction115F_Sheet1.NonEmptyRowCount - 1);
                    for (int j = 0; j <= loopTo14; j++)
                    {
                        ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson dedClDtls = new ScheduleCGFor23Json.DeducClaimInfoJson.DeducClaimDtls115FJson();
                        if (Information.IsDate(this.sprCGDeduction115F_Sheet1.Cells[j, 0].Text))
                            dedClDtls.DateofTransfer = Conversions.ToDate(this.sprCGDeduction115F_Sheet1.Cells[j, 0].Text).ToString("yyyy-MM-dd");
                        else
                            dedClDtls.DateofTransfer = this.sprCGDeduction115F_Sheet1.Cells[j, 0].Text;
                        dedClDtls.AmtInvested = (long)Math.Round(Conversion.Val(this.sprCGDeduction115F_Sheet1.Cells[j, 1].Value));
                        if (Information.IsDate(this.sprCGDeduction115F_Sheet1.Cells[j, 2].Text))
                            dedClDtls.DateofInvestment = Conversions.ToDate(this.sprCGDeduction115F_Sheet1.Cells[j, 2].Text).ToString("yyyy-MM-dd");
                        else
                            dedClDtls.DateofInvestment = this.sprCGDeduction115F_Sheet1.Cells[j, 2].Text;
                        dedClDtls.AmtDeducted = (long)Math.Round(Conversion.Val(this.sprCGDeduction115F_Sheet1.Cells[j, 3].Value));
                        ITR2.ScheduleCGFor23.DeducClaimInfo.DeducClaimDtlsUs115F.Add(dedClDtls);
                    }
                }

                // The claimed total comes from txtTotalDeductClaim rather than from summing the
                // rows above.
                ITR2.ScheduleCGFor23.DeducClaimInfo.TotDeductClaim =
                    (long)Math.Round(Conversion.Val(this.txtTotalDeductClaim.Text));
            }

            // sprCGSetOffLOsses is read as a fixed grid. Row 0 gives the losses available for
            // set-off in columns 3 to 9. Rows 1 to 7 give one income category each, row 8 the
            // totals set off, and row 9 the losses remaining. In the category rows, column 2 is
            // current-year income and column 10 the gain left.
            ITR2.ScheduleCGFor23.CurrYrLosses = new ScheduleCGFor23Json.CurrYrLossesJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.InLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per = new ScheduleCGFor23Json.CurrYrLossesJson.InStcg15PerJson();
            // A category row never exports the set-off column at its own position: row r skips
            // column r + 2. Row 1 omits column 3, row 2 column 4, and so on, with row 7 omitting
            // column 9. The short-term rows 1 to 4 also read none of the long-term columns 7 to 9.
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg15Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per = new ScheduleCGFor23Json.CurrYrLossesJson.InStcg30PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate = new ScheduleCGFor23Json.CurrYrLossesJson.InStcgAppRateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate = new ScheduleCGFor23Json.CurrYrLossesJson.InStcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value));
            // Long-term category rows 5 to 7 read all the short-term loss columns 3 to 6, plus the
            // long-term columns 7 to 9 other than their own.
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per = new ScheduleCGFor23Json.CurrYrLossesJson.InLtcg10PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg10Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per = new ScheduleCGFor23Json.CurrYrLossesJson.InLtcg20PerJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate = new ScheduleCGFor23Json.CurrYrLossesJson.InLtcgDTAARateJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
            // Rows 8 and 9 use only columns 3 to 9; they have no income or gain-left column.
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.TotLossSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff = new ScheduleCGFor23Json.CurrYrLossesJson.LossRemainSetOffJson();
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
            ITR2.ScheduleCGFor23.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(this.sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value));
            // sprSetOffCY is read as eight rows by five columns. Rows 0 to 7 map in order onto the
            // eight category objects below. Columns 1 to 5 map onto the buckets Upto15Of6,
            // Upto15Of9, Up16Of9To15Of12, Up16Of12To15Of3 and Up16Of3To31Of3. Column 0 is not
            // read, and every bucket is always written, as 0 when blank.
            ITR2.ScheduleCGFor23.AccruOrRecOfCG = new ScheduleCGFor23Json.AccruOrRecOfCGJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[0, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[1, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[2, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[3, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[4, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[5, 5].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[6, 5].Value));
            // Row 7 of the same grid fills the VDA buckets, the last of the eight categories.
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new DateRangeTypeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new DateRangeTypeJson.DateRangeJson();
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 1].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of9 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 2].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 3].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 4].Value));
            ITR2.ScheduleCGFor23.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(this.sprSetOffCY_Sheet1.Cells[7, 5].Value));
            // Schedule112A is replaced only when its grid has rows. With an empty grid,
            // ITR2.Schedule112A is left exactly as it was on entry.
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule112A = new Schedule112AJson();
                ITR2.Schedule112A.Schedule112ADtls = new List<Schedule112A115ADTypeJson>();
                short loopTo15 = (short)(sprCG112A_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo15; j = (short)(j + 1))
                {
                    Schedule112A115ADTypeJson schedule112ADtls = new Schedule112A115ADTypeJson();
                    // Column 0 is a code taken from the cell value with Conversions.ToString. The
                    // ISIN and the name are trimmed of surrounding spaces.
                    schedule112ADtls.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[j, 0].Value);
                    schedule112ADtls.ISINCode = Strings.Trim(sprCG112A_Sheet1.Cells[j, 1].Text);
                    schedule112ADtls.ShareUnitName = Strings.Trim(sprCG112A_Sheet1.Cells[j, 2].Text);
                    // For rows whose code is exactly "AE" (binary, case-sensitive comparison), the
                    // unit count and per-unit sale price are not sent. Every other code, including
                    // a blank cell, sends both.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[j, 0].Value, "AE", false))
                    {
                        // The unit count, per-unit price, acquisition cost, fair value per unit
                        // and transfer expenses keep Val's double without rounding. Sale value,
                        // cost without indexing, gain, total fair value, deductions and balance
                        // are rounded to whole numbers.
                        schedule112ADtls.NumSharesUnits = Conversion.Val( sprCG112A_Sheet1.Cells[j, 3].Value);
                        schedule112ADtls.SalePricePerShareUnit = Conversion.Val( sprCG112A_Sheet1.Cells[j, 4].Value);
                    }

                    schedule112ADtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 5].Value));
                    schedule112ADtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 6].Value));
                    schedule112ADtls.AcquisitionCost = Conversion.Val( sprCG112A_Sheet1.Cells[j, 7].Value);
                    schedule112ADtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 8].Value));
                    schedule112ADtls.FairMktValuePerShareunit = Conversion.Val(
                        sprCG112A_Sheet1.Cells[j, 9].Value);
                    schedule112ADtls.TotFairMktValueCapAst =
                        (long)Math.Round(Conversion.Val(
                        sprCG112A_Sheet1.Cells[j, 10].Value));
                    schedule112ADtls.ExpExclCnctTransfer =
                       Conversion.Val( sprCG112A_Sheet1.Cells[j, 11].Value);
                    schedule112ADtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 12].Value));
                    schedule112ADtls.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[j, 13].Value));
                    ITR2.Schedule112A.Schedule112ADtls.Add(schedule112ADtls);
                }

                // The schedule totals come from the form's text boxes, not from adding up the rows
                // above, so they reflect whatever the form displays.
                ITR2.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(this.txtSaleValue112A.Text));
                ITR2.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx112A.Text));
                ITR2.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(this.txtAcquisitionCost112A.Text));
                ITR2.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2112A.Text));
                ITR2.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(this.txtFairMktValueCapAst112A.Text));
                ITR2.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(this.txtExpExclCnctTransfer112A.Text));
                ITR2.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(this.txtDeductions112A.Text));
                ITR2.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(this.txtBalance112A.Text));
            }

            // The 115AD grid has the same fourteen-column layout and reuses
            // Schedule112A115ADTypeJson with identical rules, including the "AE" exception. Only
            // the source grid, the target list and the total text boxes differ. An empty grid
            // leaves ITR2.Schedule115AD untouched.
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR2.Schedule115AD = new Schedule115ADJson();
                ITR2.Schedule115AD.Schedule115ADDtls = new List<Schedule112A115ADTypeJson>();

                short loopTo16 = (short)(sprCG115AD_Sheet1.NonEmptyRowCount - 1);
                for (short j = 0; j <= loopTo16; j = (short)(j + 1))
                {
                    Schedule112A115ADTypeJson schedule112ADtls = new Schedule112A115ADTypeJson();
                    schedule112ADtls.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[j, 0].Value);
                    schedule112ADtls.ISINCode = Strings.Trim(sprCG115AD_Sheet1.Cells[j, 1].Text);
                    schedule112ADtls.ShareUnitName = Strings.Trim(sprCG115AD_Sheet1.Cells[j, 2].Text);
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[j, 0].Value, "AE", false))
                    {
                        schedule112ADtls.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 3].Value);
                        schedule112ADtls.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 4].Value);
                    }

                    schedule112ADtls.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 5].Value));
                    schedule112ADtls.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 6].Value));
                    schedule112ADtls.AcquisitionCost = Conversion.Val(
                        sprCG115AD_Sheet1.Cells[j, 7].Value);
                    schedule112ADtls.LTCGBeforelowerB1B2 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 8].Value));
                    schedule112ADtls.FairMktValuePerShareunit =
                        Conversion.Val(sprCG115AD_Sheet1.Cells[j, 9].Value);
                    schedule112ADtls.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(
                        sprCG115AD_Sheet1.Cells[j, 10].Value));
                    schedule112ADtls.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[j, 11].Value);
                    schedule112ADtls.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[j, 12].Value));
                    schedule112ADtls.Balance = (long)Math.Round(Conversion.Val(
                        sprCG115AD_Sheet1.Cells[j, 13].Value));
                    ITR2.Schedule115AD.Schedule115ADDtls.Add(schedule112ADtls);
                }

                // As for 112A, the 115AD totals come from their own text boxes rather than from
                // the rows just exported.
                ITR2.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(this.txtSaleValue115AD.Text));
                ITR2.Schedule115AD.CostAcqWithoutIndx115AD = (long)Math.Round(Conversion.Val(this.txtCostAcqWithoutIndx115AD.Text));
                ITR2.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(this.txtAcquisitionCost115AD.Text));
                ITR2.Schedule115AD.LTCGBeforelowerB1B2115AD = (long)Math.Round(Conversion.Val(this.txtLTCGBeforelowerB1B2115AD.Text));
                ITR2.Schedule115AD.FairMktValueCapAst115AD = (long)Math.Round(Conversion.Val(this.txtFairMktValueCapAst115AD.Text));
                ITR2.Schedule115AD.ExpExclCnctTransfer115AD = (long)Math.Round(Conversion.Val(this.txtExpExclCnctTransfer115AD.Text));
                ITR2.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(this.txtDeductions115AD.Text));
                ITR2.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(this.txtBalance115AD.Text));
            }
        }
    }
}
