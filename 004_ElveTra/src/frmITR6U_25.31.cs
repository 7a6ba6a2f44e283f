/*
 * Builds the capital-gains parts of an ITR6 JSON object from the form's FarPoint grids, DataTables
 * and text boxes. Every value comes from a fixed row and column position. Numbers go through VB
 * Val and then Math.Round to long. It fills short-term gains first, then long-term gains, then
 * deduction claims, current-year loss set-off and accrual-by-period amounts, and last the
 * per-share 112A and 115AD schedules. Paired blocks take one half from column k (4) and the other
 * from column 5. Child DataTables link to a land-grid column when their col1 equals that column
 * index minus 3.
 */
using TPITRMod = ElveTra.TPITRMod1;
using System.IO.Compression;
using System.Data.Odbc;
using System.Security.Cryptography;
using System.Net.Sockets;
using System.Xml.XPath;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using FarPoint.Win;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using static BriteRex.API21.ITR6U_25MainJson;
using System.Collections.Generic;
using Newtonsoft.Json;
using static System.Math;

namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {

        /// <summary>
        /// Writes ITR6.ScheduleCG from scratch and may also set ITR6.Schedule112A and
        /// ITR6.Schedule115AD. It reads only form state and returns nothing. ScheduleCG is assigned
        /// on the first statement, so if a later conversion throws, ITR6 is left holding a partly
        /// filled ScheduleCG. Such conversions include Convert.ToDateTime on the short-term land
        /// dates or Conversions.ToLong on a pin code. The caller must have the grids and tables
        /// populated and their layout unchanged, because every field is tied to a hard-coded cell
        /// address.
        /// </summary>
        private void GenerateScheduleCGFor23(ref ITR6JSon ITR6)
        {
            // Any ScheduleCG already on ITR6 is discarded here, so values from an earlier run
            // never mix with this one.
            ITR6.ScheduleCG = new ScheduleCGJSon();
            ITR6.ScheduleCG.ShortTermCapGain = new ShortTermCapGainJSon();
            int i, j;
            // k is the fixed grid column for the first half of each paired block. Column 5 is read
            // literally for the second half. k is reset to the same value before the long-term
            // section.
            Int16 k = 4;
            ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon SaleofLandBuildDtls;
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild = new ShortTermCapGainJSon.SaleofLandBuildJson();
            // The land detail list starts as null and is created only when the first qualifying
            // column is found. If no column qualifies, SaleofLandBuildDtls stays null rather than
            // becoming an empty list.
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
            Int16 i1;
            ShortTermCapGainJSon.EquityMFonSTTJSon EquityMFonSTTDtls;
            double CapGain;
            NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson NRIOnSec112and115DtlsJson;
            ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson Exemptionordednus541DtlsJson;
            TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprty57DtlsJson;


            // Walks the short-term land grid column by column from column 4 to the last column.
            // Each column holds one property sale, and rows within the column hold its fields. The
            // loop variable i is reused later for unrelated row loops, so its value after this
            // loop is not meaningful.
            for (i = 4; i <= sprSTCGLand_Sheet1.ColumnCount - 1; i += 1)
            {
                // A column is exported only when row 4 or row 10 reads as nonzero after Val. A
                // negative value counts, so a column with 0 in row 4 and -5000 in row 10 is
                // included. A column with both at 0 is skipped even if its other rows are filled.
                // The single | evaluates both comparisons every time.
                if (Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value), 0, false) | Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value), 0, false))
                {
                    // Creates the list lazily on the first qualifying column, keeping the
                    // null-when-empty rule.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon>();
                    }
                    SaleofLandBuildDtls = new ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon();
                    // Val reads the leading numeric part of the cell, so text "1,500" gives 1 and
                    // non-numeric text gives 0. Math.Round uses round-half-to-even, so 2.5 becomes
                    // 2 and 3.5 becomes 4, before the cast to long. Row 5 of the grid is not read.
                    SaleofLandBuildDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, i].Value));
                    SaleofLandBuildDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, i].Value));
                    SaleofLandBuildDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, i].Value));

                    SaleofLandBuildDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, i].Value));
                    SaleofLandBuildDtls.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, i].Value));
                    SaleofLandBuildDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, i].Value));
                    SaleofLandBuildDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, i].Value));
                    SaleofLandBuildDtls.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, i].Value));
                    // The purchase and sale dates in rows 14 and 15 are parsed without an IsDate
                    // check. Text that can't be read as a date makes Convert.ToDateTime throw,
                    // which ends the whole method. Parsing follows the current culture, and the
                    // result is written as year-month-day, for example 2023-04-05.
                    SaleofLandBuildDtls.DateofPurchase = Strings.Format(Convert.ToDateTime(sprSTCGLand_Sheet1.Cells[14, i].Text), "yyyy-MM-dd");
                    SaleofLandBuildDtls.DateofSale = Strings.Format(Convert.ToDateTime(sprSTCGLand_Sheet1.Cells[15, i].Text), "yyyy-MM-dd");

                    // The exemption container is created for every exported property, but its
                    // detail list exists only when the exemption table has any rows at all.
                    SaleofLandBuildDtls.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                    if (dtSTCG_LandDed.Rows.Count > 0)
                    {
                        // If the table has rows but none belong to this column, the list is
                        // created and stays empty. It is not null in that case.
                        SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        for (i1 = 0; i1 <= dtSTCG_LandDed.Rows.Count - 1; i1 += 1)
                        {
                            // Links exemption rows to the current grid column through col1. A row
                            // with col1 = 1 belongs to grid column 4, col1 = 2 to column 5, and so
                            // on, because i - 3 maps column 4 to 1. A row whose col1 matches no
                            // exported column is silently ignored.
                            if (Conversion.Val(dtSTCG_LandDed.Rows[i1]["Col1"].ToString()) == i - 3)
                            {
                                Exemptionordednus541DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();

                                Exemptionordednus541DtlsJson.ExemptionSecCode = dtSTCG_LandDed.Rows[i1]["Col2"].ToString();
                                Exemptionordednus541DtlsJson.ExemptionAmount = (long)Math.Round(Conversion.Val((dtSTCG_LandDed.Rows[i1]["Col3"].ToString())));
                                SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(Exemptionordednus541DtlsJson);
                            }
                        }

                    }

                    // The exemption grand total is copied from grid row 11, not summed from the
                    // detail rows collected above. The two can differ if the grid and table
                    // disagree.
                    SaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, i].Value));

                    SaleofLandBuildDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, i].Value));

                    // The buyer block is created only when the buyer table has any rows. Otherwise
                    // TrnsfImmblPrprty stays unset for this property. Buyer rows are matched to
                    // the column with the same col1 = i - 3 rule as the exemptions.
                    if (dtSTCG_Land.Rows.Count > 0)
                    {
                        SaleofLandBuildDtls.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                        for (i1 = 0; i1 <= dtSTCG_Land.Rows.Count - 1; i1 += 1)
                        {
                            if (Conversion.Val(dtSTCG_Land.Rows[i1]["col1"].ToString()) == i - 3)
                            {
                                TrnsfImmblPrprty57DtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                TrnsfImmblPrprty57DtlsJson.NameOfBuyer = dtSTCG_Land.Rows[i1]["col2"].ToString();
                                // The PAN is copied only when its text is exactly 10 characters
                                // long. Any other length leaves PANofBuyer at its default, without
                                // an error.
                                if (Strings.Len(dtSTCG_Land.Rows[i1]["col3"].ToString()) == 10)
                                {
                                    TrnsfImmblPrprty57DtlsJson.PANofBuyer = dtSTCG_Land.Rows[i1]["col3"].ToString();
                                }
                                // The Aadhaar value is copied only when exactly 12 characters
                                // long. Shorter, longer or blank text leaves the field at its
                                // default.
                                if (Strings.Len(dtSTCG_Land.Rows[i1]["col4"].ToString()) == 12)
                                {
                                    TrnsfImmblPrprty57DtlsJson.AaadhaarOfBuyer = dtSTCG_Land.Rows[i1]["col4"].ToString();
                                }
                                // The percentage share is kept as the unrounded Val result, unlike
                                // the amount on the next line, which is rounded to a whole number.
                                TrnsfImmblPrprty57DtlsJson.PercentageShare = Conversion.Val(dtSTCG_Land.Rows[i1]["col5"].ToString());
                                TrnsfImmblPrprty57DtlsJson.Amount = (long)Math.Round(Conversion.Val(dtSTCG_Land.Rows[i1]["col6"].ToString()));
                                TrnsfImmblPrprty57DtlsJson.AddressOfProperty = dtSTCG_Land.Rows[i1]["col7"].ToString();
                                // Conversions.ToLong throws on blank or non-numeric pin-code text,
                                // so every matched buyer row needs a numeric col8 or the export
                                // stops here.
                                TrnsfImmblPrprty57DtlsJson.PinCode = Conversions.ToLong(dtSTCG_Land.Rows[i1]["col8"].ToString());
                                // The state text in col9 is passed to TPITRMod.EncodeState, and
                                // whatever it returns is stored as the state code.
                                TrnsfImmblPrprty57DtlsJson.StateCode = TPITRMod.EncodeState(dtSTCG_Land.Rows[i1]["col9"].ToString());
                                SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprty57DtlsJson);
                            }
                        }
                    }

                    // Each qualifying column adds exactly one property entry, in left-to-right
                    // grid order.
                    ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtls);
                }
            }

            // The slump-sale block is always created. Its two FMV figures come from the first row
            // of dtSTCG_2a only; any further rows are ignored.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg = new ShortTermCapGainJSon.SlumpSaleInStcgJSon();
            if (dtSTCG_2a.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = (long)Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col1"].ToString()));
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = (long)Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col2"].ToString()));
            }
            else
            {
                // With an empty table both FMV fields are written as 0 explicitly, so the block
                // never depends on defaults.
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = 0;
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = 0;
            }
            // Rows 1 to 3 of the short-term grid in column k give consideration, net worth and
            // gain for the slump sale.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[3, k].Value));

            // EquityMFonSTT is a list, but this method always puts exactly one entry into it. That
            // entry holds both column halves.
            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT = new List<ShortTermCapGainJSon.EquityMFonSTTJSon>();
            EquityMFonSTTDtls = new ShortTermCapGainJSon.EquityMFonSTTJSon();

            // The section code is decided from the row-4 text of column k or column 5, after
            // trimming. A "111A" prefix in either column is tested first and wins. For example,
            // "111A" in column 4 and "115AD" in column 5 gives "1A".
            if (Strings.Trim(sprSTCG_Sheet1.Cells[4, k].Text).StartsWith("111A") | Strings.Trim(sprSTCG_Sheet1.Cells[4, 5].Text).StartsWith("111A"))
            {
                EquityMFonSTTDtls.MFSectionCode = "1A";

            }
            else if (Strings.Trim(sprSTCG_Sheet1.Cells[4, k].Text).StartsWith("115AD") | Strings.Trim(sprSTCG_Sheet1.Cells[4, 5].Text).StartsWith("115AD"))
            {
                EquityMFonSTTDtls.MFSectionCode = "5AD1biip";
            }
            else
            {
                // Blank or unrecognised text falls back to the same code as the "111A" case, so
                // MFSectionCode is never left unset.
                EquityMFonSTTDtls.MFSectionCode = "1A";
            }

            // The _BE half is filled from column k, rows 5 to 13. Row 6 is skipped, and rows 7 to
            // 10 make up the section 48 deduction object.
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtls_BEJSon();
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.DeductSec48 = new DeductSec48JSon();
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, k].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, k].Value));
            // The second half reads the same rows from column 5, so the two objects mirror each
            // other field for field.
            EquityMFonSTTDtls.EquityMFonSTTDtls = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtlsJSon();
            EquityMFonSTTDtls.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.DeductSec48 = new DeductSec48JSon();
            EquityMFonSTTDtls.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, 5].Value));
            EquityMFonSTTDtls.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value));
            // The total adds the two unrounded row-13 values and rounds once. With 10.5 in each
            // column the total is 21, while the two rounded halves above are 10 and 10 under
            // half-to-even rounding.
            EquityMFonSTTDtls.TotalCapGainonassets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, k].Value) + Conversion.Val(sprSTCG_Sheet1.Cells[13, 5].Value));
            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Add(EquityMFonSTTDtls);

            // NRI section 48 figures come from rows 15 to 18 of column k only; column 5 is not
            // used here.
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl = new NRITransacSec48DtlJSon();
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[16, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[17, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[18, k].Value));

            // Rows 21 to 25 give the consideration figures and rows 27 to 33 the deductions and
            // result, all from column k. Row 26 is not read.
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD = new NRISecur115ADJSon();
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[23, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[24, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, k].Value));

            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 = new Deductsec481();
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[28, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[29, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[31, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[32, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[33, k].Value));

            // The other-assets block uses rows 36 to 40 for consideration and rows 42 to 48 for
            // deductions, balance, loss and deemed gain, all from column k. Row 41 is not read.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets = new SaleOnOtherAssetsJSon();
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[38, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[39, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, k].Value));

            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 = new Deductsec482();
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[43, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[44, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[45, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[46, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[48, k].Value));

            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 = new Exemptionordednus541();
            // Unlike the land exemptions, these rows are not matched to a grid column. Every row
            // of dtSTCG_6FDed is added in table order, with col1 as the section code and col2 as
            // the amount.
            if (dtSTCG_6FDed.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<Exemptionordednus541.ExemptionOrDednUs54DtlsJson>();
                int lastRow = dtSTCG_6FDed.Rows.Count - 1;
                for (i = 0; i <= lastRow; i += 1)
                {
                    var otherAssetsExemptionDtls = new Exemptionordednus541.ExemptionOrDednUs54DtlsJson();
                    otherAssetsExemptionDtls.ExemptionSecCode = dtSTCG_6FDed.Rows[i]["Col1"].ToString();
                    otherAssetsExemptionDtls.ExemptionAmount = (long)Math.Round(Conversion.Val(dtSTCG_6FDed.Rows[i]["Col2"].ToString()));
                    ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(otherAssetsExemptionDtls);
                }
            }
            // As with land, the grand total comes from the grid, row 49, and is not recomputed
            // from the rows just added.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[49, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[50, k].Value));

            // The comparison is exact and case-sensitive. Only "Yes" gives "Y" and only "No" gives
            // "N"; blank text, "yes" or "NO" all give "X".
            switch (sprSTCG_Sheet1.Cells[51, k].Text)
            {
                case "Yes":
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "Y";
                        break;
                    }
                case "No":
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "N";
                        break;
                    }
                default:
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "X";
                        break;
                    }
            }

            // The unutilised-gain block exists only when the deemed-gain table has rows. Each row
            // becomes one entry in table order, and the section column is trimmed.
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                if (dtSTCG_DeemedCG.Rows.Count > 0)
                {
                    ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                    int lastRow = dtSTCG_DeemedCG.Rows.Count - 1;
                    for (i = 0; i <= lastRow; i += 1)
                    {
            var unutilCG = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                        unutilCG.PrvYrInWhichAsstTrnsfrd = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                        unutilCG.SectionClmd = Strings.Trim(dtSTCG_DeemedCG.Rows[i]["col2"].ToString());
                        unutilCG.YrInWhichAssetAcq = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                        unutilCG.AmtUtilized = (long)Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[i]["col4"].ToString()));
                        unutilCG.AmtUnutilized = (long)Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[i]["col5"].ToString()));
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(unutilCG);
                    }
                }
            }

            // Rows 53 to 59 of column k hold the deemed and pass-through short-term figures, read
            // one row per field in order.
            ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[53, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[56, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[57, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[58, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[59, k].Value));

            // The DTAA rows are read from row 0 up to NonEmptyRowCount - 1 of the fourth
            // short-term grid. Columns 0 to 9 in each row map to one treaty entry. With no such
            // rows, NRICgDTAA is left unset.
            if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                int lastRow = sprSTCG4_Sheet1.NonEmptyRowCount - 1;
                for (i = 0; i <= lastRow; i += 1)
                {
                    NRICgDTAAJson.NRIDTAADtlsJson nRIDTAADtlsJson = new NRICgDTAAJson.NRIDTAADtlsJson();
                    nRIDTAADtlsJson.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value));
                    // The item, country, country code, article and section texts are trimmed here,
                    // while the long-term DTAA grid further down copies some of them untrimmed.
                    nRIDTAADtlsJson.ItemNoincl = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 1].Text);
                    nRIDTAADtlsJson.CountryName = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 2].Text);
                    nRIDTAADtlsJson.CountryCodeExcludingIndia = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 3].Text);
                    nRIDTAADtlsJson.DTAAarticle = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 4].Text);
                    // Rates are rounded to two decimals before the cast to float, so 12.3456
                    // becomes 12.35.
                    nRIDTAADtlsJson.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 5].Value), 2);
                    // Only the first character of the certificate cell is kept, so "Yes" becomes
                    // "Y" and a blank cell gives an empty string.
                    nRIDTAADtlsJson.TaxRescertifiedFlag = Strings.Left(sprSTCG4_Sheet1.Cells[i, 6].Text, 1);
                    nRIDTAADtlsJson.SecITAct = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 7].Text);
                    nRIDTAADtlsJson.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 8].Value), 2);
                    nRIDTAADtlsJson.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 9].Value), 2);
                    ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Add(nRIDTAADtlsJson);
                }
            }
            // These totals come from text boxes, not grids. The inner Math.Round to 0 places
            // followed by the outer Math.Round gives the same result as a single rounding.
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text), 0));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text), 0));
            ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG = (long)Math.Round(Conversion.Val(txtTotalCGSTCG.Text));

            // The short-term buy-back loss block is built only when the txtDividend22f text reads
            // as a positive number. With 0 or blank text the whole block stays unset.
            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
            ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares = new ShortTermCapGainJSon.CapitalLossBuyBackSharesJson();
            // The total comes from row 61 of column k, and rows 62 to 64 hold the three rate-wise
            // amounts handled by the loop below.
            ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[61, k].Value));
            ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson>();
            // j runs 62, 63, 64, so the do-while makes exactly three passes, one per rate row.
            j = 62;
            do
            {
            var CapitalLossBuyBackSharesDtlsJson = new ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson();
                // An entry gets its rate code and amount only when its row reads as zero or
                // negative. The ConditionalCompareObjectEqual on j just picks which of the three
                // rows applies to this pass.
                if (Operators.ConditionalCompareObjectEqual(j, 62, false) & Conversion.Val(sprSTCG_Sheet1.Cells[62, k].Value) <= 0)
                {
                    CapitalLossBuyBackSharesDtlsJson.Rate = "STL20";
                    CapitalLossBuyBackSharesDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[62, k].Value));
                }
                if (Operators.ConditionalCompareObjectEqual(j, 63, false) & Conversion.Val(sprSTCG_Sheet1.Cells[63, k].Value) <= 0)
                {
                    CapitalLossBuyBackSharesDtlsJson.Rate = "STL30";
                    CapitalLossBuyBackSharesDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[63, k].Value));
                }
                if (Operators.ConditionalCompareObjectEqual(j, 64, false) & Conversion.Val(sprSTCG_Sheet1.Cells[64, k].Value) <= 0)
                {
                    CapitalLossBuyBackSharesDtlsJson.Rate = "STLAR";
                    CapitalLossBuyBackSharesDtlsJson.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[64, k].Value));
                }
                // The entry is added on every pass, so the list always has three items. A row
                // holding a positive value adds an item whose Rate and Amount stay at their
                // defaults.
                ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(CapitalLossBuyBackSharesDtlsJson);
                j += 1;
            }
            while (j <= 64);
            }
            // LTCG

            ITR6.ScheduleCG.LongTermCapGain = new LongTermCapGainJSon();
            // k is set back to 4 so the long-term section reads the same first-half column as the
            // short-term one.
            k = 4;

            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild = new LongTermCapGainJSon.SaleofLandBuildJson();
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
            LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson LtcgLandBuildDtls;
            LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson CostOfUnexpiredPatent;
            // These totals are declared outside the loop but reset to 0 for each property column
            // inside it, so sums never carry over between properties.
            double TotalImprovecost = 0;
            double TotalindexImprovecost = 0;
            // Walks the long-term land grid from column 4 with the same inclusion test as the
            // short-term loop: row 4 or row 10 nonzero. Here, though, row 10 is the
            // total-deduction row and the balance sits in row 11.
            for (i = 4; i <= sprLTCGLand_Sheet1.ColumnCount - 1; i += 1)
            {
                if (Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value), 0, false) | Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value), 0, false))
                {
                    if (Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                    }
                    LtcgLandBuildDtls = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                    LtcgLandBuildDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, i].Value));
                    LtcgLandBuildDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, i].Value));
                    LtcgLandBuildDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, i].Value));

                    LtcgLandBuildDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, i].Value));
                    // The long-term grid has an indexed acquisition cost in row 7, which shifts
                    // the later rows down by one compared with the short-term land grid.
                    LtcgLandBuildDtls.AquisitCostIndex = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, i].Value));

                    LtcgLandBuildDtls.CostOfImprovements = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                    TotalImprovecost = 0;
                    TotalindexImprovecost = 0;
                    // SerialNo restarts at 1 for every property and counts only the improvement
                    // rows matched to that property.
                    Int16 SerialNo = 1;

                    LtcgLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                    // Every improvement row is scanned for each property column. The bound is
                    // converted with Convert.ToInt16, which throws OverflowException if the table
                    // holds more than 32,768 rows.
                    for (i1 = 0; i1 <= Convert.ToInt16((dtLTCG_Improve.Rows.Count - 1)); i1 += 1)

                    {
                        // Improvement rows belong to the current column when col1 equals i - 3, so
                        // grid column 6 collects rows with col1 = 3.
                        if (Conversion.Val(dtLTCG_Improve.Rows[i1]["col1"].ToString()) == i - 3)
                        {
                            CostOfUnexpiredPatent = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                            CostOfUnexpiredPatent.slno = SerialNo;
                            CostOfUnexpiredPatent.ImproveCost = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[i1]["col2"].ToString()));
                            CostOfUnexpiredPatent.ImproveDate = dtLTCG_Improve.Rows[i1]["col3"].ToString();
                            CostOfUnexpiredPatent.CostOfImpIndex = (long)Math.Round(Conversion.Val(dtLTCG_Improve.Rows[i1]["col4"].ToString()));
                            // The totals add the unrounded Val results and are rounded once after
                            // the loop. Two rows of 100.4 each give entries of 100 and 100 but a
                            // total of 201.
                            TotalImprovecost = TotalImprovecost + Conversion.Val(dtLTCG_Improve.Rows[i1]["col2"].ToString());
                            TotalindexImprovecost = TotalindexImprovecost + Conversion.Val(dtLTCG_Improve.Rows[i1]["col4"].ToString());
                            LtcgLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls.Add(CostOfUnexpiredPatent);
                            SerialNo = (Int16)(SerialNo + 1);
                        }
                    }
                    LtcgLandBuildDtls.CostOfImprovements.TotalImprovecost = (long)Math.Round(TotalImprovecost);
                    LtcgLandBuildDtls.CostOfImprovements.TotalindexImprovecost = (long)Math.Round(TotalindexImprovecost);
                    // Expense, total deduction and balance come from rows 9 to 11. The exemption
                    // total is in row 12 and the capital gain in row 13.
                    LtcgLandBuildDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, i].Value));
                    LtcgLandBuildDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, i].Value));
                    LtcgLandBuildDtls.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, i].Value));

                    LtcgLandBuildDtls.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                    if (dtLTCG_LandDed.Rows.Count > 0)
                    {
                        // Long-term exemptions use dtLTCG_LandDed with the same column match on
                        // col1. An empty list results when the table has rows but none match this
                        // property.
                        LtcgLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        for (i1 = 0; i1 <= dtLTCG_LandDed.Rows.Count - 1; i1 += 1)
                        {
                            if (Conversion.Val(dtLTCG_LandDed.Rows[i1]["col1"].ToString()) == i - 3)
                            {
                                Exemptionordednus541DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                Exemptionordednus541DtlsJson.ExemptionSecCode = dtLTCG_LandDed.Rows[i1]["col2"].ToString();
                                
                                Exemptionordednus541DtlsJson.ExemptionAmount = (long)Math.Round(Conversion.Val((dtLTCG_LandDed.Rows[i1]["col3"].ToString())));

                                LtcgLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(Exemptionordednus541DtlsJson);
                            }
                        }
                    }
                    // The exemption grand total comes from grid row 12, independent of the detail
                    // rows collected above.
                    LtcgLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, i].Value));
                    LtcgLandBuildDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, i].Value));
                    // The buyer block mirrors the short-term one: it is created only when
                    // dtLTCG_Land has rows, and buyers are matched by col1 = i - 3.
                    if (dtLTCG_Land.Rows.Count > 0)
                    {
                        LtcgLandBuildDtls.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        if (dtLTCG_Land.Rows.Count > 0)
                        {
                            LtcgLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (i1 = 0; i1 <= dtLTCG_Land.Rows.Count - 1; i1 += 1)
                            {
                                if (Conversion.Val(dtLTCG_Land.Rows[i1]["col1"].ToString()) == i - 3)
                                {
                                    TrnsfImmblPrprty57DtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprty57DtlsJson.NameOfBuyer = dtLTCG_Land.Rows[i1]["col2"].ToString();
                                    // The same length filters apply: a 10-character PAN and a
                                    // 12-character Aadhaar are copied, and any other length is
                                    // left unset.
                                    if (Strings.Len(dtLTCG_Land.Rows[i1]["col3"].ToString()) == 10)
                                    {
                                        TrnsfImmblPrprty57DtlsJson.PANofBuyer = dtLTCG_Land.Rows[i1]["col3"].ToString();
                                    }
                                    if (Strings.Len(dtLTCG_Land.Rows[i1]["col4"].ToString()) == 12)
                                    {
                                        TrnsfImmblPrprty57DtlsJson.AaadhaarOfBuyer = dtLTCG_Land.Rows[i1]["col4"].ToString();
                                    }
                                    TrnsfImmblPrprty57DtlsJson.PercentageShare = Conversion.Val(dtLTCG_Land.Rows[i1]["col5"].ToString());
                                    TrnsfImmblPrprty57DtlsJson.Amount = (long)Math.Round(Conversion.Val(dtLTCG_Land.Rows[i1]["col6"].ToString()));
                                    TrnsfImmblPrprty57DtlsJson.AddressOfProperty = dtLTCG_Land.Rows[i1]["col7"].ToString();
                                    // A blank or non-numeric pin code makes Conversions.ToLong
                                    // throw, ending the method with ScheduleCG partly filled.
                                    TrnsfImmblPrprty57DtlsJson.PinCode = Conversions.ToLong(dtLTCG_Land.Rows[i1]["col8"].ToString());
                                    TrnsfImmblPrprty57DtlsJson.StateCode = TPITRMod.EncodeState(dtLTCG_Land.Rows[i1]["col9"].ToString());
                                    LtcgLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprty57DtlsJson);
                                }
                            }
                        }
                    }
                    // Dates in rows 15 and 16 are guarded with IsDate, so a blank or invalid date
                    // leaves the field unset instead of throwing as in the short-term loop.
                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[15, i].Text))
                    {
                        LtcgLandBuildDtls.DateofPurchase = Strings.Format(Convert.ToDateTime(sprLTCGLand_Sheet1.Cells[15, i].Text), "yyyy-MM-dd");
                    }
                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                    {
                        LtcgLandBuildDtls.DateofSale = Strings.Format(Convert.ToDateTime(sprLTCGLand_Sheet1.Cells[16, i].Text), "yyyy-MM-dd");
                    }
                    ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(LtcgLandBuildDtls);
                }
            }
            // The land totals come from three text boxes: the overall total and the two period
            // splits. They are set even when no property column qualified.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty = (long)Math.Round(Conversion.Val(txtTotalLTCGImmblPrprty.Text));
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE = (long)Math.Round(Conversion.Val(txtTotLTCGBF23July.Text));
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE = (long)Math.Round(Conversion.Val(txtTotLTCGAF23July.Text));
            double Capgainonassets;
            // Only the first row of dtLTCG_2a is read. The local names do not match the JSON
            // fields: Capgainonassets feeds FMV11UAEii and CapGain feeds FMV11UAEiii. Both are 0
            // when the table is empty.
            if (dtLTCG_2a.Rows.Count > 0)
            {
                Capgainonassets = Conversion.Val(dtLTCG_2a.Rows[0]["col1"].ToString());
                CapGain = Conversion.Val(dtLTCG_2a.Rows[0]["col2"].ToString());
            }
            else
            {
                Capgainonassets = 0;
                CapGain = 0;
            }

            // The slump-sale _BE half reads rows 1 to 5 of column k and takes both FMV figures
            // read above.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls = new SlumpSaleInLtcgDtlsJson();
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE = new SlumpSaleInLtcg_BEJson();
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii = (long)Math.Round(Capgainonassets);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii = (long)Math.Round(CapGain);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[2, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, k].Value));

            // The second half repeats the same FMV figures and reads rows 1 to 5 from column 5.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg = new SlumpSaleInLtcgJson();
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii = (long)Math.Round(Capgainonassets);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii = (long)Math.Round(CapGain);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[2, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value));
            // As with the equity total, the two unrounded row-5 values are added before a single
            // rounding.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.CapgainonAssets_TOTSlump = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, k].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[5, 5].Value));


            // Bonds and debentures use rows 7 to 13 of column k only. Row 8 is not read and there
            // is no second-half column.
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr = new SaleofBondsDebntrJson();
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, k].Value));

            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 = new DeductSec48JSon();
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[10, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[12, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, k].Value));

            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable = new Proviso112ApplicableJson();
            // The proviso section code is a fixed string, not read from the grid.
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
            // The _BE half carries indexed and unindexed cost pairs from rows 19 to 25 of column
            // k. The gain comes from row 26, and rows 29 to 32 hold the excess-tax figures. Rows
            // 27 and 28 are not read.
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE = new Proviso112ApplicableJson.Proviso112Applicabledtls_BEJson();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, k].Value));

            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 = new Proviso112ApplicableJson.DeductSec48_BEJson();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[21, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[25, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[29, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[30, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[31, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[32, k].Value));

            // The column-5 half uses the plain DeductSec48JSon type, so it has no indexed cost or
            // excess fields. It reads rows 17, 20, 22, 23, 24 and 26 only.
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls = new Proviso112ApplicableJson.Proviso112ApplicabledtlsJson();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new DeductSec48JSon();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[24, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[26, 5].Value));

            // SCHEDULE 112A
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A = new SaleOfEquityShareUs112AJson();
            // The section 112A gain and its two period splits are rows 47 to 49 of column k.
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[47, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[48, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[49, k].Value));

            // NRI 
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 = new NRIProvisoSec48JSon();
            // NRI proviso figures come from rows 51 to 54 of column k.
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[52, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[54, k].Value));

            // The 112/115 list always receives exactly one entry built below. A second, separate
            // list is added only for the 5ADiii case.
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 = new NRIOnSec112and115JSon();
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson>();
            NRIOnSec112and115DtlsJson = new NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson();

            // The comparison is against the cell text, so only a truly empty cell gets the default
            // code. A cell holding just spaces fails this test and its trimmed text, an empty
            // string, is stored as the section code.
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[57, k].Text, "", false))
            {
                NRIOnSec112and115DtlsJson.SectionCode = "21ciii";
            }
            else
            {
                NRIOnSec112and115DtlsJson.SectionCode = Strings.Trim(sprLTCG_Sheet1.Cells[57, k].Text);
            }
            
            // The _BE half uses rows 59 to 63 for consideration and rows 65 to 68 for deductions,
            // with its balance in row 70 of column k. Row 64 is not read.
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE = new NRIOnSec112and115JSon.NRIOnSec112and115Dtls_BEJson();
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[63, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.DeductSec48 = new DeductSec48JSon();
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, k].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[70, k].Value));
            // The _AE half reads the same consideration and deduction rows from column 5. Its
            // balance is taken from row 71 of column k.
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE = new NRIOnSec112and115JSon.NRIOnSec112and115Dtls_AEJson();
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[63, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.DeductSec48 = new DeductSec48JSon();
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, 5].Value));
            NRIOnSec112and115DtlsJson.NRIOnSec112and115Dtls_AE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[71, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRIOnSec112and115DtlsJson);

            // This compares the raw cell Value, not its text, against "5ADiii" with a binary,
            // case-sensitive match. A differently cased or padded value skips the block and leaves
            // NRIOnSec115ADDtls unset.
            if (Operators.ConditionalCompareObjectEqual(sprLTCG_Sheet1.Cells[58, k].Value, "5ADiii", false))
            {
                ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls = new List<NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson>();

                var NRIOnSec115ADDtlsJson = new NRIOnSec112and115JSon.NRIOnSec115ADDtlsJson();
                NRIOnSec115ADDtlsJson.SectionCode = "5ADiii";
                // The 115AD entry reuses the column-k figures from rows 59 to 68, the same ones
                // given to the _BE half above. Only its balance differs, taken from row 72.
                NRIOnSec115ADDtlsJson.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, k].Value));
                NRIOnSec115ADDtlsJson.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, k].Value));
                NRIOnSec115ADDtlsJson.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, k].Value));
                NRIOnSec115ADDtlsJson.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, k].Value));
                NRIOnSec115ADDtlsJson.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[63, k].Value));
                NRIOnSec115ADDtlsJson.DeductSec48 = new DeductSec48JSon();
                NRIOnSec115ADDtlsJson.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, k].Value));
                NRIOnSec115ADDtlsJson.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, k].Value));
                NRIOnSec115ADDtlsJson.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, k].Value));
                NRIOnSec115ADDtlsJson.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, k].Value));
                NRIOnSec115ADDtlsJson.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, k].Value));
                ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls.Add(NRIOnSec115ADDtlsJson);
            }
            // The 112/115 total comes from row 69 of column k rather than from the entries built
            // above.
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.TotalNRIOnSec112and115 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[69, k].Value));

            // The NRI 112A gain and its period splits are rows 87 to 89 of column k.
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A = new NRISaleOfEquityShareUs112AJSon();
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, k].Value));

            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls = new SaleofAssetNADtlsJson();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE = new SaleofAssetNA_BEJson();
            // The _BE half of the other-assets block uses rows 92 to 96 for consideration and rows
            // 98 to 102 for deductions and balance, all from column k. Row 97 is not read.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[92, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[94, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[95, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[96, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 = new DeductSec48JSon();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[98, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[99, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[100, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[101, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[102, k].Value));

            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
            // The details are gathered when row 103, the exemption total, is nonzero in either
            // column. The match is on either column, not just column k. Every dtLTCG_9dDed row is
            // taken, with no column matching.
            if ((Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprLTCG_Sheet1.Cells[103, k].Value), 0, false)) | (Operators.ConditionalCompareObjectNotEqual(Conversion.Val(sprLTCG_Sheet1.Cells[103, 5].Value), 0, false)))
            {
                ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                for (i1 = 0; i1 <= dtLTCG_9dDed.Rows.Count - 1; i1 += 1)
                {
                    Exemptionordednus541DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                    Exemptionordednus541DtlsJson.ExemptionSecCode = Strings.Trim(dtLTCG_9dDed.Rows[i1]["Col1"].ToString());
                    Exemptionordednus541DtlsJson.ExemptionAmount = (long)Math.Round(Conversion.Val(dtLTCG_9dDed.Rows[i1]["Col2"].ToString()));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(Exemptionordednus541DtlsJson);
                }
            }
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon(); 
            // The exemption grand total and the gain for this half come from rows 103 and 104 of
            // column k.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[103, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[104, k].Value));
            // The second half repeats rows 92 to 102 from column 5.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA = new SaleofAssetNAJson();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[92, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[94, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[95, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[96, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 = new DeductSec48JSon();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[98, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[99, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[100, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[101, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[102, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
            // Here the details depend only on dtLTCG_9dDed having rows, not on the row-103 totals.
            // The table is read with lowercase column names and trimmed section codes.
            if (dtLTCG_9dDed.Rows.Count > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                for (i1 = 0; i1 <= dtLTCG_9dDed.Rows.Count - 1; i1 += 1)
                {
            var Exemptionordednus541DetailsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                    Exemptionordednus541DetailsJson.ExemptionSecCode = Strings.Trim(dtLTCG_9dDed.Rows[i1]["col1"].ToString());
                    Exemptionordednus541DetailsJson.ExemptionAmount = (long)Math.Round(Conversion.Val(dtLTCG_9dDed.Rows[i1]["col2"].ToString()));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(Exemptionordednus541DetailsJson);
                }
            }
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[103, 5].Value));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[104, 5].Value));
            // The total adds both unrounded row-104 values before one rounding, as with the other
            // paired totals.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.TotalCapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[104, k].Value) + Conversion.Val(sprLTCG_Sheet1.Cells[104, 5].Value));

            // Unlike the short-term flag, upper-case "NO" is also accepted as "N". Any other text,
            // including blank and lower-case "yes", gives "X".
            switch (sprLTCG_Sheet1.Cells[107, k].Text)
            {
                case "Yes":
                    {
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "Y";
                        break;
                    }
                case "NO":
                case "No":
                    {
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "N";
                        break;
                    }
                default:
                    {
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "X";
                        break;
                    }
            }

            // The long-term unutilised-gain block exists only when dtLTCG_DeemedInc has rows. Each
            // row becomes one entry in table order, using its own loop counter igg.
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
            ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                {
                    ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                    for (int igg = 0; igg <= (dtLTCG_DeemedInc.Rows.Count - 1); igg += 1)
                    {
                var unutilCG = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                        unutilCG.PrvYrInWhichAsstTrnsfrd = dtLTCG_DeemedInc.Rows[igg]["col1"].ToString();
                        unutilCG.SectionClmd = Strings.Trim(dtLTCG_DeemedInc.Rows[igg]["col2"].ToString());
                        unutilCG.YrInWhichAssetAcq = dtLTCG_DeemedInc.Rows[igg]["col3"].ToString();
                        unutilCG.AmtUtilized = (long)Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[igg]["col4"].ToString()));
                        unutilCG.AmtUnutilized = (long)Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[igg]["col5"].ToString()));
                        // The withdrawal flag is "Y" only when col6 is exactly "Yes" under a
                        // binary comparison. Every other value, including blank, gives "N".
                        unutilCG.DateofWithdrawalBE = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtLTCG_DeemedInc.Rows[igg]["col6"].ToString(), "Yes", false) == 0, "Y", "N"));
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(unutilCG);
                    }
                }
            }
            // Rows 109 to 120 of column k give the deemed and pass-through long-term figures, one
            // row per field in order.
            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[109, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[110, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[111, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[112, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[113, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[114, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[115, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[116, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[117, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[118, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[119, k].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[120, k].Value));

            // The long-term DTAA grid uses the same ten-column layout as the short-term one, read
            // from row 0 to NonEmptyRowCount - 1. Here the item number, article and section text
            // are copied without trimming.
            if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                int iRow;
                for (iRow = 0; iRow <= sprDeduct9_Sheet1.NonEmptyRowCount - 1; iRow += 1)
                {
                    NRICgDTAAJson.NRIDTAADtlsJson nRIDTAADtlsJson = new NRICgDTAAJson.NRIDTAADtlsJson();
                    nRIDTAADtlsJson.DTAAamt = (long)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[iRow, 0].Value));
                    nRIDTAADtlsJson.ItemNoincl = sprDeduct9_Sheet1.Cells[iRow, 1].Text;
                    nRIDTAADtlsJson.CountryName = Strings.Trim(sprDeduct9_Sheet1.Cells[iRow, 2].Text);
                    nRIDTAADtlsJson.CountryCodeExcludingIndia = Strings.Trim(sprDeduct9_Sheet1.Cells[iRow, 3].Text);
                    nRIDTAADtlsJson.DTAAarticle = sprDeduct9_Sheet1.Cells[iRow, 4].Text;
                    nRIDTAADtlsJson.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[iRow, 5].Value), 2);
                    nRIDTAADtlsJson.TaxRescertifiedFlag = Strings.Left(sprDeduct9_Sheet1.Cells[iRow, 6].Text, 1);
                    nRIDTAADtlsJson.SecITAct = sprDeduct9_Sheet1.Cells[iRow, 7].Text;
                    nRIDTAADtlsJson.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[iRow, 8].Value), 2);
                    nRIDTAADtlsJson.ApplicableRate = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[iRow, 9].Value), 2);
                    ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Add(nRIDTAADtlsJson);
                }
            }
            // The long-term DTAA totals come from text boxes and are rounded once.
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text));

            // The long-term buy-back block is gated on the same txtDividend22f text as the
            // short-term one, so the two blocks appear or are left out together.
            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares = new LongTermCapGainJSon.CapitalLossBuyBackSharesJson();
                ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[122, k].Value));
                ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson>();
                // This loop runs twice, for rows 123 and 124, and adds an entry on each pass. That
                // gives a list of exactly two items.
                for (j = 123; j <= 124; j += 1)
                {
                    LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson CapitalLossBuyBackSharesDtls = new LongTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson();
                    // As in the short-term case, the rate code and amount are set only for a zero
                    // or negative row value. A positive value leaves that item with default
                    // fields.
                    if (Operators.ConditionalCompareObjectEqual(j, 123, false) & Conversion.Val(sprLTCG_Sheet1.Cells[123, k].Value) <= 0)
                    {
                        CapitalLossBuyBackSharesDtls.Rate = "LTL10";
                        CapitalLossBuyBackSharesDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[123, k].Value));
                    }
                    if (Operators.ConditionalCompareObjectEqual(j, 124, false) & Conversion.Val(sprLTCG_Sheet1.Cells[124, k].Value) <= 0)
                    {
                        CapitalLossBuyBackSharesDtls.Rate = "LTL12_5";
                        CapitalLossBuyBackSharesDtls.Amount = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[124, k].Value));
                    }
                    ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(CapitalLossBuyBackSharesDtls);
                }
            }

            // The long-term total, the sum of gains, the VDA income and the chargeable
            // capital-gain figure come from text boxes, not from the objects built above.
            ITR6.ScheduleCG.LongTermCapGain.TotalLTCG = (long)Math.Round(Conversion.Val(txtTotalLTCG.Text));
            ITR6.ScheduleCG.SumOfCGIncm = (long)Math.Round(Conversion.Val(txtTotalCG.Text));
            ITR6.ScheduleCG.IncmFromVDATrnsf = (long)Math.Round(Conversion.Val(txtCGC2.Text));
            ITR6.ScheduleCG.IncChargeableHeadCapGain = (long)Math.Round(Conversion.Val(txtCGC3.Text));

            // The deduction-claim container is always created, and each of its four lists exists
            // only when its own grid has rows.
            ITR6.ScheduleCG.DeducClaimInfo = new ScheduleCGJSon.DeducClaimInfoJSon();
            // Each row of the 54D grid becomes one claim, read from row 0 to NonEmptyRowCount - 1.
            if (sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson>();
                for (i = 0; i <= sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson dedv = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson();
                    // When the acquisition date is not a valid date it is set to an empty string.
                    // Other dates that fail IsDate are left unset instead.
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 0].Text))
                    {
                        dedv.DateofAcquisition = Convert.ToDateTime(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        dedv.DateofAcquisition = "";
                    }
                    // Amount cells that read as 0 are not assigned, so the field keeps its default
                    // rather than an explicit zero.
                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 1].Value) != 0)
                    {
                        dedv.CostofNewLandBuilding = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 2].Text))
                    {
                        dedv.DateofPurchase = Convert.ToDateTime(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 3].Value) != 0)
                    {
                        dedv.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 3].Value));
                    }


                    // The deducted amount is assigned on every row, even when it is zero.
                    dedv.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value));

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 5].Text))
                    {
                        dedv.DepositDate = Convert.ToDateTime(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    // Account number and IFSC are copied as raw cell text, with no trimming or
                    // length check.
                    dedv.AccountNo = sprCGDeduction54D_Sheet1.Cells[i, 6].Text;
                    dedv.IFSC = sprCGDeduction54D_Sheet1.Cells[i, 7].Text;

                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Add(dedv);
                }
            }
            // The 54EC grid has four columns: transfer date, amount invested, investment date and
            // amount deducted. It has no deposit or account fields.
            if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson>();
                for (i = 0; i <= sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson dedv = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson();
                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text))
                    {
                        dedv.DateofTransfer = Convert.ToDateTime(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        // A non-date transfer cell gives an empty string, matching the 54D
                        // acquisition-date rule.
                        dedv.DateofTransfer = "";
                    }
                    if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 1].Value) != 0)
                    {
                        dedv.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text))
                    {
                        dedv.DateofInvestment = Convert.ToDateTime(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }

                    dedv.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value));
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(dedv);
                }
            }

            // The 54G grid has the same eight-column layout as 54D: two dates, cost, deposit,
            // deducted amount, deposit date, account number and IFSC.
            if (sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson>();
                for (i = 0; i <= sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson dedv = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson();
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 0].Text))
                    {
                        dedv.DateofTransfer = Convert.ToDateTime(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        dedv.DateofTransfer = "";
                    }
                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 1].Value) != 0)
                    {
                        dedv.CostofNewAsset = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 2].Text))
                    {
                        dedv.DateofPurchase = Convert.ToDateTime(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    // Cost and deposit are written only when nonzero, while the deducted amount
                    // below is always written.
                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 3].Value) != 0) 
                    {
                        dedv.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 3].Value));
                    }

                    dedv.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value));

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 5].Text))
                    {
                        dedv.DepositDate = Convert.ToDateTime(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    dedv.AccountNo = sprCGDeduction54G_Sheet1.Cells[i, 6].Text;
                    dedv.IFSC = sprCGDeduction54G_Sheet1.Cells[i, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Add(dedv);
                }
            }
            // The 54GA grid repeats the 54G layout and rules column for column.
            if (sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson>();
                for (i = 0; i <= sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1; i += 1)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson dedv = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson();
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text))
                    {
                        dedv.DateofTransfer = Convert.ToDateTime(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        dedv.DateofTransfer = "";
                    }
                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 1].Value) != 0)
                    {
                        dedv.CostofNewAsset = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 1].Value));
                    }
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text))
                    {
                        dedv.DateofPurchase = Convert.ToDateTime(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");
                    }
                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 3].Value) != 0)
                    {
                        dedv.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 3].Value));
                    }
 
                    dedv.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value));

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text))
                    {
                        dedv.DepositDate = Convert.ToDateTime(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");
                    }
                    dedv.AccountNo = sprCGDeduction54GA_Sheet1.Cells[i, 6].Text;
                    dedv.IFSC = sprCGDeduction54GA_Sheet1.Cells[i, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.Add(dedv);
                }
            }

            // The total deduction claim comes from its text box, not from the rows above.
            ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim = (long)Math.Round(Conversion.Val(txtTotalDeductClaim.Text));

            // The loss set-off grid has one row per category. Row 0 holds the losses, rows 1 to 9
            // the gain categories, row 10 the set-off totals and row 11 the remaining losses.
            // Column 2 is current-year income and column 12 the gain after set-off.
            ITR6.ScheduleCG.CurrYrLosses = new CurrYrLossesJSon();
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff = new Inlosssetoff();
            // Columns 3 to 7 hold short-term losses by rate and columns 8 to 11 long-term losses
            // by rate. The same column numbers are used in every later row.
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 11].Value));

            // Most gain rows leave out the column of their own category. This 15 per cent row
            // skips column 3, and the 20 per cent row below skips column 4.
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per = new Instcg15per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 12].Value));

            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per = new Instcg20per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 12].Value));

            // The 30 per cent row reads columns 3 and 5 but not 4, and stores column 5 in its
            // StclSetoff20Per field.
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per = new Instcg30per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 12].Value));

            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate = new Instcgapprate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate = new Instcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 12].Value));

            // The long-term rows also carry long-term loss columns 8 to 11, again mostly leaving
            // out their own rate's column.
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per = new Inltcg10per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 12].Value));

            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per = new Inltcg12_5per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 12].Value));

            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per = new Inltcg20per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 12].Value));

            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate = new Inltcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 12].Value));
            // Row 10 holds the total set-off for each loss column and has no income or
            // gain-after-set-off fields.
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff = new Totlosssetoff();
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[10, 11].Value));
            // Row 11 holds the loss left after set-off for each loss column, using the same column
            // layout as row 0.
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff = new Lossremainsetoff();
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 3].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 8].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[11, 11].Value));
            // The accrual grid has one row per rate category, rows 0 to 9. Columns 1 to 5 are the
            // five date-range buckets in the order of the property names. Column 0 is not read.
            ITR6.ScheduleCG.AccruOrRecOfCG = new AccruOrRecOfCGJSon();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per = new Shorttermunder15per();
            // Several DateRange types are used across the categories, but each is filled with the
            // same five fields from columns 1 to 5.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new Daterange();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per = new Shorttermunder20per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange = new Daterange();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per = new Shorttermunder30per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new Daterange1();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate = new Shorttermunderapprate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new Daterange2();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate = new Shorttermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new Daterange3();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per = new Longtermunder10per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new Daterange4();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per = new Longtermunder12_5per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange = new Daterange();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per = new Longtermunder20per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new Daterange5();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate = new Longtermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new Daterange6();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[8, 5].Value));
            // Row 9 is the VDA gains category and is read the same way as the others.
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new VDATrnsfGainsUnder30Per();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new Daterange7();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[9, 5].Value));

            // Schedule112A is created only when its grid has rows. Otherwise it is not assigned at
            // all and keeps whatever value ITR6 already held, unlike ScheduleCG, which is always
            // replaced.
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule112A = new Schedule112AJSon();
                ITR6.Schedule112A.Schedule112ADtls = new List<Schedule112ADtlsJSon>();
                int iRow;
                for (iRow = 0; iRow <= sprCG112A_Sheet1.NonEmptyRowCount - 1; iRow += 1)
                {
                    Schedule112ADtlsJSon schedule112ADtlsJSon = new Schedule112ADtlsJSon();
                    // The first two columns are copied through Conversions.ToString of the raw
                    // Value, so numbers or dates there are stored in their string form.
                    schedule112ADtlsJSon.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[iRow, 0].Value);
                    schedule112ADtlsJSon.ShareTransferredOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[iRow, 1].Value);
                    schedule112ADtlsJSon.ISINCode = sprCG112A_Sheet1.Cells[iRow, 2].Text;
                    schedule112ADtlsJSon.ShareUnitName = sprCG112A_Sheet1.Cells[iRow, 3].Text;
                    // Share count and per-share price are filled only when column 0 is not "AE".
                    // For "AE" rows they stay at their defaults, while all other fields are still
                    // written.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[iRow, 0].Value, "AE", false))
                    {
                        schedule112ADtlsJSon.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 4].Value);
                        schedule112ADtlsJSon.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 5].Value);
                    }
                    schedule112ADtlsJSon.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 6].Value));
                    schedule112ADtlsJSon.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 7].Value));
                    // Acquisition cost, per-share fair value and transfer expense are stored as
                    // unrounded Val results, while the other amounts in the row are rounded to
                    // long.
                    schedule112ADtlsJSon.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 8].Value);
                    schedule112ADtlsJSon.LTCGBeforelower6and11 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 9].Value));
                    schedule112ADtlsJSon.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 10].Value);
                    schedule112ADtlsJSon.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 11].Value));
                    schedule112ADtlsJSon.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 12].Value);
                    schedule112ADtlsJSon.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 13].Value));
                    schedule112ADtlsJSon.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[iRow, 14].Value));
                    ITR6.Schedule112A.Schedule112ADtls.Add(schedule112ADtlsJSon);
                }
                // The schedule totals come from text boxes and are written only inside this
                // branch, so they are absent whenever the grid is empty.
                ITR6.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(txtSaleValue112A.Text));
                ITR6.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text));
                ITR6.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(txtAcquisitionCost112A.Text));
                ITR6.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text));
                ITR6.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text));
                ITR6.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text));
                ITR6.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(txtDeductions112A.Text));
                ITR6.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(txtBalance112A.Text));
                ITR6.Schedule112A.Balance112ABE = (long)Math.Round(Conversion.Val(txtTot112ABef23July.Text));
                ITR6.Schedule112A.Balance112AAE = (long)Math.Round(Conversion.Val(txtTot112AAft23July.Text));
                ITR6.Schedule112A.TotalBalance112A = (long)Math.Round(Conversion.Val(txtTot112A.Text));
            }
            // Schedule115AD follows the 112A schedule exactly: same fifteen columns, same "AE"
            // rule, same mix of rounded and unrounded fields, and it is left untouched when its
            // grid is empty.
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115AD = new Schedule115ADJSon();
                ITR6.Schedule115AD.Schedule115ADDtls = new List<Schedule115ADDtlsJSon>();
                int iRow;
                for (iRow = 0; iRow <= sprCG115AD_Sheet1.NonEmptyRowCount - 1; iRow += 1)
                {
                    Schedule115ADDtlsJSon schedule115ADDtlsJSon = new Schedule115ADDtlsJSon();
                    schedule115ADDtlsJSon.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[iRow, 0].Value);
                    schedule115ADDtlsJSon.ShareTransferredOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[iRow, 1].Value);
                    schedule115ADDtlsJSon.ISINCode = sprCG115AD_Sheet1.Cells[iRow, 2].Text;
                    schedule115ADDtlsJSon.ShareUnitName = sprCG115AD_Sheet1.Cells[iRow, 3].Text;
                    // Rows whose column 0 Value is "AE" skip the share count and sale price, as in
                    // the 112A grid.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[iRow, 0].Value, "AE", false))
                    {
                        schedule115ADDtlsJSon.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 4].Value);
                        schedule115ADDtlsJSon.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 5].Value);
                    }
                    schedule115ADDtlsJSon.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 6].Value));
                    schedule115ADDtlsJSon.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 7].Value));
                    schedule115ADDtlsJSon.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 8].Value);
                    schedule115ADDtlsJSon.LTCGBeforelower6and11 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 9].Value));
                    schedule115ADDtlsJSon.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 10].Value);
                    schedule115ADDtlsJSon.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 11].Value));
                    schedule115ADDtlsJSon.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 12].Value);
                    schedule115ADDtlsJSon.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 13].Value));
                    schedule115ADDtlsJSon.Balance = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[iRow, 14].Value));
                    ITR6.Schedule115AD.Schedule115ADDtls.Add(schedule115ADDtlsJSon);
                }
                // The 115AD totals come from their own text boxes, including the two period splits
                // and the overall balance.
                ITR6.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(txtSaleValue115AD.Text));
                ITR6.Schedule115AD.CostAcqWithoutIndx115AD = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text));
                ITR6.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text));
                ITR6.Schedule115AD.LTCGBeforelowerB1B2115AD = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text));
                ITR6.Schedule115AD.FairMktValueCapAst115AD = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text));
                ITR6.Schedule115AD.ExpExclCnctTransfer115AD = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text));
                ITR6.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(txtDeductions115AD.Text));
                ITR6.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(txtBalance115AD.Text));
                ITR6.Schedule115AD.Balance115ADBE = (long)Math.Round(Conversion.Val(txtTot115ADBef23July.Text));
                ITR6.Schedule115AD.Balance115ADAE = (long)Math.Round(Conversion.Val(txtTot115ADAft23July.Text));
                ITR6.Schedule115AD.TotalBalance115AD = (long)Math.Round(Conversion.Val(txtTot115AD.Text));
            }
        }
    }
}
