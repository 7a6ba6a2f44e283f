/*
 * Copies the short-term capital gain part of Schedule CG from a parsed ITR2 JSON object into this
 * form's grids and text boxes. Each land or building sale gets its own column in sprSTCGLand,
 * starting at column 4, and its buyers are added as rows of sprSTCGBuyer. Equity and mutual fund,
 * NRI, other-asset, deemed and pass-through figures, and buyback losses, go into fixed rows of
 * column 4 of sprSTCG. Unutilized prior-year gains and DTAA items fill rows of sprSTCG1 and
 * sprSTCG2, and three totals go to text boxes. Once every value is written, the change handlers of
 * sprSTCG1 and sprSTCG2 and the click handler of btnSTCG2 are called, so whatever they work out
 * from those grids uses the imported data.
 */
using System.Windows.Forms;
using BriteRex.API21;
using FarPoint.CalcEngine;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR2_26 : Form
    {
        /// <summary>
        /// Reads objJSon and does not reassign it. ShortTermCapGainFor23 must not be null. The same
        /// holds for its NRITransacSec48Dtl, NRISecur115AD and SaleOnOtherAssets members and their
        /// DeductSec48 objects, because they are read without a null check; a null there throws
        /// NullReferenceException partway through the import.
        /// </summary>
        private void ImportSTCGFor23(ref ITR2_26MainJson objJSon)
        {
            // UB is reused as a counter: first as the column offset of each land sale, then as the
            // row index in sprSTCG1 and in sprSTCG2. It is reset to 0 before each of those loops.
            // RW is the row cursor in the buyer grid.
            short UB, RW;
            // Every value written to sprSTCG by this method goes into this one column.
            int COL = 4;
            // The whole land block is skipped when SaleofLandBuild is absent. SaleofLandBuildDtls
            // itself is looped over with no null check of its own.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild))
            {
                UB = 0;
                foreach (var SaleofLandBuildDtlsJson in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Sale n goes to column n + 4. When that index is not below ColumnCount, one
                    // column is added and SprLandWidth is called on the sheet. For example, with 5
                    // columns the first sale (UB 0) writes column 4 without growing the grid. The
                    // second sale (UB 1) finds 5 >= 5, grows the grid to 6 columns and writes
                    // column 5.
                    if (UB + 4 >= sprSTCGLand_Sheet1.ColumnCount)
                    {
                        sprSTCGLand_Sheet1.ColumnCount = sprSTCGLand_Sheet1.ColumnCount + 1;
                        TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                    }

                    // Conversion.Val turns input without a leading number into 0, so bad amounts
                    // show as zero instead of failing. Rows 5 and 13 are not written here.
                    sprSTCGLand_Sheet1.Cells[2, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.FullConsideration);
                    sprSTCGLand_Sheet1.Cells[3, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.PropertyValuation);
                    sprSTCGLand_Sheet1.Cells[4, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.FullConsideration50C);
                    sprSTCGLand_Sheet1.Cells[6, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.AquisitCost);
                    sprSTCGLand_Sheet1.Cells[7, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.ImproveCost);
                    sprSTCGLand_Sheet1.Cells[8, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.ExpOnTrans);
                    sprSTCGLand_Sheet1.Cells[9, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.TotalDedn);
                    sprSTCGLand_Sheet1.Cells[10, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.Balance);
                    sprSTCGLand_Sheet1.Cells[11, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.DeductionUs54B);
                    sprSTCGLand_Sheet1.Cells[12, UB + 4].Value = Conversion.Val(SaleofLandBuildDtlsJson.STCGonImmvblPrprty);
                    // Starting at the sheet's NonEmptyRowCount places this sale's buyers after
                    // rows that already hold data, including buyers of earlier sales in this same
                    // loop.
                    RW = (short)sprSTCGBuyer_Sheet1.NonEmptyRowCount;
                    var withBlock = SaleofLandBuildDtlsJson.TrnsfImmblPrprty;
                    if (!Information.IsNothing(withBlock))
                    {
                        RW = (short)sprSTCGBuyer_Sheet1.NonEmptyRowCount;
                        foreach (var TrnsfImmblPrprtyDtlsJson in withBlock.TrnsfImmblPrprtyDtls)
                        {
                            var withBlock1 = TrnsfImmblPrprtyDtlsJson;
                            // Keeps the cursor at zero or above before it is used as a row index.
                            if (RW < 0)
                            {
                                RW = 0;
                            }

                            // Keeps one spare row below the cursor. For example, with RowCount 3
                            // and RW 2, 2 >= 2 is true, so the grid grows to 4 rows before row 2
                            // is written.
                            if (RW >= sprSTCGBuyer_Sheet1.RowCount - 1)
                            {
                                sprSTCGBuyer_Sheet1.RowCount = sprSTCGBuyer_Sheet1.RowCount + 1;
                            }

                            // The sale number, counted from 1, ties this buyer row to its sale's
                            // column. The second sale (UB 1) stores 2, and its figures sit in
                            // column 5 of sprSTCGLand.
                            sprSTCGBuyer_Sheet1.Cells[RW, 0].Value = UB + 1;
                            sprSTCGBuyer_Sheet1.Cells[RW, 1].Value = withBlock1.NameOfBuyer;
                            sprSTCGBuyer_Sheet1.Cells[RW, 2].Text = withBlock1.PANofBuyer;
                            sprSTCGBuyer_Sheet1.Cells[RW, 3].Text = withBlock1.AaadhaarOfBuyer;
                            sprSTCGBuyer_Sheet1.Cells[RW, 4].Value = withBlock1.PercentageShare;
                            sprSTCGBuyer_Sheet1.Cells[RW, 5].Value = withBlock1.Amount;
                            sprSTCGBuyer_Sheet1.Cells[RW, 6].Text = withBlock1.AddressOfProperty;
                            sprSTCGBuyer_Sheet1.Cells[RW, 7].Value = withBlock1.PinCode;
                            // Column 8 gets the result of TPITRMod1.DecodeState for the code, not
                            // the raw StateCode.
                            sprSTCGBuyer_Sheet1.Cells[RW, 8].Value = TPITRMod1.DecodeState(withBlock1.StateCode);
                            RW = (short)(RW + 1);
                        }
                    }

                    // A date is written only when Information.IsDate accepts the string under the
                    // current culture. It is then re-formatted as dd/MM/yyyy. Otherwise rows 14
                    // and 15 keep whatever they held before.
                    if (Information.IsDate(SaleofLandBuildDtlsJson.DateofPurchase))
                    {
                        sprSTCGLand_Sheet1.Cells[14, UB + 4].Value = Strings.Format(Conversions.ToDate(SaleofLandBuildDtlsJson.DateofPurchase), "dd/MM/yyyy");
                    }

                    if (Information.IsDate(SaleofLandBuildDtlsJson.DateofSale))
                    {
                        sprSTCGLand_Sheet1.Cells[15, UB + 4].Value = Strings.Format(Conversions.ToDate(SaleofLandBuildDtlsJson.DateofSale), "dd/MM/yyyy");
                    }

                    // Moves the next sale one column to the right.
                    UB = (short)(UB + 1);
                }
            }

            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT))
            {
                // Only the first entry is used, because the loop breaks at its end. A section code
                // of "1A" or "5AD1biip" sets the heading in row 0. Any other code leaves row 0 as
                // it was but still fills the rows below.
                foreach (var EquityMFonSTTJson in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
                {
                    string Match1Min = EquityMFonSTTJson.MFSectionCode;
                    if (Operators.CompareString(Match1Min, "1A", false) == 0)
                    {
                        sprSTCG_Sheet1.Cells[0, COL].Text = "111A (For Others)";
                    }
                    else if (Operators.CompareString(Match1Min, "5AD1biip", false) == 0)
                    {
                        sprSTCG_Sheet1.Cells[0, COL].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                    }
                    // EquityMFonSTTDtls and its DeductSec48 are read without null checks. Row 2 is
                    // not written.
                    var withBlock2 = EquityMFonSTTJson.EquityMFonSTTDtls;
                    sprSTCG_Sheet1.Cells[1, COL].Text = Conversions.ToString(withBlock2.FullConsideration);
                    sprSTCG_Sheet1.Cells[3, COL].Text = Conversions.ToString(withBlock2.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[4, COL].Text = Conversions.ToString(withBlock2.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[5, COL].Text = Conversions.ToString(withBlock2.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[6, COL].Text = Conversions.ToString(withBlock2.DeductSec48.TotalDedn);
                    sprSTCG_Sheet1.Cells[7, COL].Text = Conversions.ToString(withBlock2.BalanceCG);
                    sprSTCG_Sheet1.Cells[8, COL].Text = Conversions.ToString(withBlock2.LossSec94of7Or94of8);
                    sprSTCG_Sheet1.Cells[9, COL].Text = Conversions.ToString(withBlock2.CapgainonAssets);
                    // Leaves after the first element, so later elements never reach column 4.
                    break;
                }
            }

            // NRITransacSec48Dtl fills rows 11 and 12, NRISecur115AD fills rows 15 to 27, and
            // SaleOnOtherAssets fills rows 30 to 44, with rows 42 and 43 skipped. Each value is
            // stored as Text through Conversions.ToString.
            sprSTCG_Sheet1.Cells[11, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid);
            sprSTCG_Sheet1.Cells[12, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid);
            sprSTCG_Sheet1.Cells[15, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
            sprSTCG_Sheet1.Cells[16, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[17, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[18, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[19, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
            sprSTCG_Sheet1.Cells[21, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[22, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[23, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[24, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[25, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
            sprSTCG_Sheet1.Cells[26, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[27, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
            sprSTCG_Sheet1.Cells[30, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
            sprSTCG_Sheet1.Cells[31, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[32, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[33, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[34, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
            sprSTCG_Sheet1.Cells[36, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[37, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[38, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[39, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[40, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
            sprSTCG_Sheet1.Cells[41, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[44, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
            // With the text-compare argument false, CompareString matches only an exact "Y". Any
            // other value, including null, shows "No".
            sprSTCG_Sheet1.Cells[45, COL].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag, "Y", false) == 0, "Yes", "No"));
            UB = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg))
            {
                foreach (var UnutilizedCgPrvYrDtlsJson in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    var withBlock3 = UnutilizedCgPrvYrDtlsJson;
                    // Uses the same spare-row growth as the buyer grid: if the row index reaches
                    // the last row, one row is added before writing.
                    if (UB >= sprSTCG1_Sheet1.RowCount - 1)
                    {
                        sprSTCG1_Sheet1.RowCount = sprSTCG1_Sheet1.RowCount + 1;
                    }

                    sprSTCG1_Sheet1.Cells[UB, 0].Text = withBlock3.PrvYrInWhichAsstTrnsfrd;
                    sprSTCG1_Sheet1.Cells[UB, 1].Text = withBlock3.SectionClmd;
                    sprSTCG1_Sheet1.Cells[UB, 2].Text = withBlock3.YrInWhichAssetAcq;
                    // The two amounts pass through Conversion.Val, so text that does not start
                    // with a number becomes 0. The year and section columns are copied as text.
                    sprSTCG1_Sheet1.Cells[UB, 3].Value = Conversion.Val(withBlock3.AmtUtilized);
                    sprSTCG1_Sheet1.Cells[UB, 4].Value = Conversion.Val(withBlock3.AmtUnutilized);
                    UB = (short)(UB + 1);
                }
            }

            // The deemed gain and pass-through amounts go to rows 47 to 52.
            sprSTCG_Sheet1.Cells[47, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[48, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[49, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[50, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
            sprSTCG_Sheet1.Cells[51, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[52, COL].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
            UB = 0;
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA))
            {
                foreach (var NRIDTAADtlsJson in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
                {
                    var withBlock4 = NRIDTAADtlsJson;
                    // Growth here compares the total number of DTAA items, not UB, against
                    // RowCount - 1, so the grid grows on every pass while that holds. For example,
                    // with 3 items and RowCount 2: 3 >= 1 gives 3 rows, 3 >= 2 gives 4, 3 >= 3
                    // gives 5. Rows 0 to 2 are written and the grid ends at 5 rows.
                    if (objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG2_Sheet1.RowCount - 1)
                    {
                        sprSTCG2_Sheet1.RowCount = sprSTCG2_Sheet1.RowCount + 1;
                    }

                    sprSTCG2_Sheet1.Cells[UB, 0].Text = Conversions.ToString(withBlock4.DTAAamt);
                    sprSTCG2_Sheet1.Cells[UB, 1].Text = withBlock4.ItemNoincl;
                    sprSTCG2_Sheet1.Cells[UB, 2].Text = withBlock4.CountryName;
                    sprSTCG2_Sheet1.Cells[UB, 3].Text = withBlock4.CountryCodeExcludingIndia;
                    sprSTCG2_Sheet1.Cells[UB, 4].Text = withBlock4.DTAAarticle;
                    sprSTCG2_Sheet1.Cells[UB, 5].Text = Conversions.ToString(withBlock4.RateAsPerTreaty);
                    // Shows "Yes" only for an exact "Y"; anything else shows "N".
                    sprSTCG2_Sheet1.Cells[UB, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(withBlock4.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "N"));
                    sprSTCG2_Sheet1.Cells[UB, 7].Text = withBlock4.SecITAct;
                    sprSTCG2_Sheet1.Cells[UB, 8].Text = Conversions.ToString(withBlock4.RateAsPerITAct);
                    sprSTCG2_Sheet1.Cells[UB, 9].Text = Conversions.ToString(withBlock4.ApplicableRate);
                    UB = (short)(UB + 1);
                }
            }

            // These three totals go to text boxes, not to a grid.
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
            txtTotalCGSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
            UB = 0;
            // Each loss goes to a row chosen by its Rate: STL20 to row 55, STL30 to row 56, STLAR
            // to row 57. Other rates are ignored, and a later entry with the same rate overwrites
            // an earlier one. The total in row 54 is set only when CapitalLossBuyBackShares is
            // present.
            if (!Information.IsNothing(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares))
            {
                foreach (var CapitalLossBuyBackSharesDtlsDtlsJson in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                {
                    var withBlock5 = CapitalLossBuyBackSharesDtlsDtlsJson;
                    string Match1Min = withBlock5.Rate;
                    if (Operators.CompareString(Match1Min, "STL20", false) == 0)
                    {
                        sprSTCG_Sheet1.Cells[55, COL].Value = withBlock5.Amount;
                    }

                    if (Operators.CompareString(Match1Min, "STL30", false) == 0)
                    {
                        sprSTCG_Sheet1.Cells[56, COL].Value = withBlock5.Amount;
                    }

                    if (Operators.CompareString(Match1Min, "STLAR", false) == 0)
                    {
                        sprSTCG_Sheet1.Cells[57, COL].Value = withBlock5.Amount;
                    }
                }

                sprSTCG_Sheet1.Cells[54, COL].Value = objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            // These handlers are called directly, after all writes, so they see the imported
            // values. The change events get a new SpreadView and a change at row 0, column 0, with
            // a plain object as sender, and the click handler gets nulls. The handlers must accept
            // these arguments.
            sprSTCG1_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG1), 0, 0));
            sprSTCG2_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG2), 0, 0));
            btnSTCG2_Click(null, null);
        }
    }
}
