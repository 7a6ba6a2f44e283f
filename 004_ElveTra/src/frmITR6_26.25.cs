/*
 * Copies the figures entered in the form's spreadsheet grids, data tables and text boxes into the
 * ITR6 object passed by reference. It builds ScheduleCG and, when their grids hold rows,
 * Schedule112A and Schedule115AD. GenerateScheduleCGFor23 runs in a fixed order: the short-term
 * sections, then the long-term sections, then deduction claims, loss set-off and the accrual
 * date-range table, creating each child object just before filling it. Nearly every amount passes
 * through Conversion.Val and Math.Round, so blank or non-numeric cells become 0 and fractions
 * become whole numbers. Every value sits at a fixed grid row or column, so any change to a grid
 * layout must be matched here.
 */
using System;
using System.Collections.Generic;
using System.Drawing;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using BriteRex.API21;
using static BriteRex.API21.ITR6_26MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_26 : Form
    {
        /// <summary>
        /// Rebuilds ITR6.ScheduleCG from scratch on every call, so schedule data set earlier on the
        /// same object is discarded. Schedule112A and Schedule115AD are replaced only when their
        /// grids have rows; otherwise they keep whatever the caller already set. The method only
        /// reads form state and writes nothing back to the controls. Amount cells go through
        /// Conversion.Val, which gives 0 for empty text and reads only the leading number of mixed
        /// text. Math.Round then applies banker's rounding, so 2.5 becomes 2 and 3.5 becomes 4.
        /// </summary>
        private void GenerateScheduleCGFor23(ref ITR6JSon ITR6)
        {
            // Creating the schedule object first is required because every later assignment
            // dereferences ITR6.ScheduleCG. If a conversion throws part way through, the ref
            // object is left holding a partly filled schedule, because nothing is rolled back.
            ITR6.ScheduleCG = new ScheduleCGJSon();

            // Short Term Capital Gain

            ITR6.ScheduleCG.ShortTermCapGain = new ShortTermCapGainJSon();

            // A. Sale of land or building or both

            short Size;
            // x1 is the grid column index in both the short-term and long-term land loops, and
            // minus 3 it is the entry number used to match detail rows in the land tables. Size is
            // a short reused as the row counter by each later table and grid loop, and each of
            // those loops resets it to 0 before use.
            Int16 j;
            Int16 x1;

            // SaleofLandBuildDtls starts as null and gets a list only when the first qualifying
            // column appears. With no qualifying column the section keeps a null detail list
            // rather than an empty one.
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild = new ShortTermCapGainJSon.SaleofLandBuildJson();

            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;

            // Columns 0 to 3 of the land grid are never read as entries. Each entry occupies one
            // column from index 4 to the last column, and its values sit in fixed rows of that
            // column.
            int Col2 = sprSTCGLand_Sheet1.ColumnCount - 1;
            for (j = 4; j <= Col2; j++)
            {
                x1 = j;
                // A column is exported only when row 4 or row 10 holds a nonzero number; the
                // non-short-circuit | simply evaluates both reads. A column that is blank, or
                // holds text Val reads as 0, is skipped. A skipped column still uses up its entry
                // number, because detail rows are matched by column position rather than by output
                // order.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, x1].Value) != 0 | Conversion.Val(sprSTCGLand_Sheet1.Cells[10, x1].Value) != 0)
                {
                    // Lazy creation keeps the list null until the first qualifying column; every
                    // later qualifying column appends to that same list.
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls == null)
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon>();
                    }
                    ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon STCGLandBuildJsonDtls = new ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon();
                    {
                        // Rows 2 to 4 give the consideration, valuation and FullConsideration50C,
                        // row 5 is not read, and rows 6 to 10 carry costs, total deduction and
                        // balance. Each value is rounded to a whole number under banker's
                        // rounding, e.g. 150000.5 becomes 150000 and 150001.5 becomes 150002.
                        STCGLandBuildJsonDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, x1].Value));
                        STCGLandBuildJsonDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, x1].Value));
                        STCGLandBuildJsonDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, x1].Value));
                        STCGLandBuildJsonDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, x1].Value));
                        STCGLandBuildJsonDtls.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, x1].Value));
                        STCGLandBuildJsonDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, x1].Value));
                        STCGLandBuildJsonDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, x1].Value));
                        STCGLandBuildJsonDtls.Balance = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, x1].Value));
                        // Unlike the long-term block, these dates are converted without an IsDate
                        // check. Rows 14 and 15 of every exported column must therefore hold text
                        // that Conversions.ToDate can parse, or the call throws and the schedule
                        // stops building at this column. Output text uses the yyyy-MM-dd pattern.
                        STCGLandBuildJsonDtls.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, x1].Text), "yyyy-MM-dd");
                        STCGLandBuildJsonDtls.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, x1].Text), "yyyy-MM-dd");
                        // The exemption object is always created, even when no deduction row
                        // matches, so ExemptionGrandTotal below always has a parent. Its detail
                        // list exists only when dtSTCG_LandDed has rows.
                        STCGLandBuildJsonDtls.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                        if (dtSTCG_LandDed.Rows.Count > 0)
                        {
                            STCGLandBuildJsonDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                            // The whole deduction table is scanned again for every exported
                            // column, so the work grows with columns times rows. If the table has
                            // rows but none matches this column, the list is still created and
                            // stays empty.
                            for (int i1 = 0, loopTo = (int)(dtSTCG_LandDed.Rows.Count - 1L); i1 <= loopTo; i1++)
                            {
                                // Col1 of the deduction table holds an entry number, and grid
                                // column x1 corresponds to entry x1 - 3, so column 4 is entry 1
                                // and column 5 is entry 2. A row with Col1 = 2 is attached only to
                                // the entry built from column 5. Text that Val cannot read becomes
                                // 0 and matches no column, since the first column is 4.
                                if (Conversion.Val(dtSTCG_LandDed.Rows[i1]["Col1"].ToString()) == x1 - 3)
                                {
                                    // Each matching row gets its own detail object. Two rows with
                                    // the same entry number and section code produce two details
                                    // rather than one combined amount.
                                    var ExemptionOrDednUs54DtlsJsonCol = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                    // The section code is copied as text without trimming, while
                                    // the amount is rounded to a whole number. A DBNull cell gives
                                    // an empty string from ToString and so an amount of 0.
                                    ExemptionOrDednUs54DtlsJsonCol.ExemptionSecCode = dtSTCG_LandDed.Rows[i1]["Col2"].ToString();
                                    ExemptionOrDednUs54DtlsJsonCol.ExemptionAmount = (long)Math.Round(Conversion.Val(dtSTCG_LandDed.Rows[i1]["Col3"].ToString()));
                                    STCGLandBuildJsonDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJsonCol);
                                }
                            }

                        }

                        // The grand total and the gain are copied from rows 11 and 12 of the grid,
                        // not summed from the detail rows built just above.
                        STCGLandBuildJsonDtls.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, x1].Value));
                        STCGLandBuildJsonDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, x1].Value));
                        // Buyer details come from dtSTCG_Land and use the same Col1 = x1 - 3
                        // matching as the deduction rows. The container and list are created
                        // whenever the table has any rows at all, so an entry with no matching
                        // buyer carries an empty list.
                        if (dtSTCG_Land.Rows.Count > 0)
                        {
                            STCGLandBuildJsonDtls.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                            STCGLandBuildJsonDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (short i = 0, loopTo1 = (short)unchecked(dtSTCG_Land.Rows.Count - 1L); i <= loopTo1; i++)
                            {
                                if (Conversion.Val(dtSTCG_Land.Rows[i]["Col1"].ToString()) == x1 - 3)
                                {
                                    // Each matching table row becomes its own buyer in table
                                    // order, so duplicate rows produce duplicate buyers.
                                    TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtlsCol = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtlsCol.NameOfBuyer = dtSTCG_Land.Rows[i]["Col2"].ToString();
                                    // PAN is copied only when the text is exactly 10 characters
                                    // and Aadhaar only when it is exactly 12. Any other length,
                                    // including empty, leaves the field unset. The text is not
                                    // trimmed, so leading or trailing spaces count toward the
                                    // length.
                                    if (Strings.Len(dtSTCG_Land.Rows[i]["Col3"].ToString()) == 10)
                                    {
                                        TrnsfImmblPrprtyDtlsCol.PANofBuyer = dtSTCG_Land.Rows[i]["Col3"].ToString();
                                    }

                                    if (Strings.Len(dtSTCG_Land.Rows[i]["Col4"].ToString()) == 12)
                                    {
                                        TrnsfImmblPrprtyDtlsCol.AaadhaarOfBuyer = dtSTCG_Land.Rows[i]["Col4"].ToString();
                                    }

                                    // The percentage share keeps its fraction (33.33 stays 33.33)
                                    // because it is not rounded, while the amount is rounded to a
                                    // whole number.
                                    TrnsfImmblPrprtyDtlsCol.PercentageShare = Conversion.Val(dtSTCG_Land.Rows[i]["Col5"].ToString());
                                    TrnsfImmblPrprtyDtlsCol.Amount = (long)Math.Round(Conversion.Val(dtSTCG_Land.Rows[i]["Col6"].ToString()));
                                    TrnsfImmblPrprtyDtlsCol.AddressOfProperty = dtSTCG_Land.Rows[i]["Col7"].ToString();
                                    // Conversions.ToLong needs Col8 to hold numeric text, and an
                                    // empty or non-numeric pin code makes it throw. Every matching
                                    // buyer row in the table must therefore carry a numeric pin
                                    // code.
                                    TrnsfImmblPrprtyDtlsCol.PinCode = Conversions.ToLong(dtSTCG_Land.Rows[i]["Col8"].ToString());
                                    TrnsfImmblPrprtyDtlsCol.StateCode = TPITRMod1.EncodeState(dtSTCG_Land.Rows[i]["Col9"].ToString());
                                    STCGLandBuildJsonDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtlsCol);
                                }
                            }

                        }
                    }
                    // The entry is appended only after all its nested parts are built, so the
                    // output list keeps the grid's left-to-right column order.
                    ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(STCGLandBuildJsonDtls);
                }
            }
            // The slump-sale section is always created. Its two FMV values come from the first row
            // of dtSTCG_2a only, so any later rows in that table are ignored, and an empty table
            // sets both to 0.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg = new ShortTermCapGainJSon.SlumpSaleInStcgJSon();
            if (dtSTCG_2a.Rows.Count > 0)
            {
                // Table values are read through ToString and Val, so a DBNull cell becomes an
                // empty string and then 0.
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = (long)Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col1"].ToString()));
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = (long)Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col2"].ToString()));
            }
            else
            {
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = 0;
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = 0;
            }

            // The short-term summary grid keeps all its single values in column 4, addressed by
            // row. Rows 1 to 3 hold the slump-sale consideration, net worth and gain.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, 4]
                    .Value));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    2, 4].Value));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    3, 4].Value));

            // B. Equity share ,Equity oriented MF,Business trust

            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT = new List<ShortTermCapGainJSon.EquityMFonSTTJSon>();
            {
                // A single equity entry is always added whatever its amounts, so the EquityMFonSTT
                // list never ends up empty.
                ShortTermCapGainJSon.EquityMFonSTTJSon EquityMFonSTTJson = new ShortTermCapGainJSon.EquityMFonSTTJSon();
                // The section code is picked from the trimmed text of row 4. Text starting with
                // 111A gives 1A, text starting with 115AD gives 5AD1biip, and anything else,
                // including an empty cell, falls back to 1A. String.StartsWith is case-sensitive
                // here, so lowercase 115ad takes the fallback.
                if (Strings.Trim(sprSTCG_Sheet1.Cells[4, 4].Text).StartsWith("111A"))
                {
                    EquityMFonSTTJson.MFSectionCode = "1A";
                }
                else if (Strings.Trim(sprSTCG_Sheet1.Cells[4, 4].Text).StartsWith("115AD"))
                {
                    EquityMFonSTTJson.MFSectionCode = "5AD1biip";
                }
                else
                {
                    EquityMFonSTTJson.MFSectionCode = "1A";
                }

                EquityMFonSTTJson.EquityMFonSTTDtls = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtlsJSon();
                {
                    // Row 5 gives the consideration and row 6 is not read. Rows 7 to 10 fill the
                    // DeductSec48 breakdown, and rows 11 to 13 fill the balance,
                    // LossSec94of7Or94of8 and the gain.
                    EquityMFonSTTJson.EquityMFonSTTDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, 4]
                            .Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48 = new DeductSec48JSon();
                    EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            7, 4].Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            8, 4].Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            9, 4].Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            10, 4].Value));
                    // BalanceCG is copied from row 11, not computed here from the consideration in
                    // row 5 and the total deduction in row 10.
                    EquityMFonSTTJson.EquityMFonSTTDtls.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, 4].Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            12, 4].Value));
                    EquityMFonSTTJson.EquityMFonSTTDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            13, 4].Value));
                }
                ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Add(EquityMFonSTTJson);
            }

            // C. Non residents Transcation u/s 48

            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl = new NRITransacSec48DtlJSon();
            {
                // Only two values are taken for this section, from rows 15 and 18; rows 16 and 17
                // are not read.
                ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    15, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    18, 4].Value));
            }

            // D. Non residents Cap Gain on Sec 115AD

            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD = new NRISecur115ADJSon();
            {
                // Rows 21 to 25 give the consideration figures and row 26 is not read. Rows 27 to
                // 30 give the costs, and rows 31 to 33 the balance, loss and gain.
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    21, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    22, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    23, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    24, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    25, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 = new Deductsec481();
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    27, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    28, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    29, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    30, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    31, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    32, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    33, 4].Value));
            }

            // E. Sale on other Listed Security at loss , STT is not payable

            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets = new SaleOnOtherAssetsJSon();
            {
                // This block follows the same pattern 15 rows further down. Rows 36 to 40 give
                // consideration figures, 42 to 45 costs, and 46 to 48 balance, LossSec94of7Or94of8
                // and DeemedSTCGDeprAsset. Rows 49 and 50 then give the exemption total and the
                // gain.
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    36, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    37, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    38, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    39, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    40, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 = new Deductsec482();
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    42, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    43, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    44, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    45, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    46, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8 = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    47, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    48, 4].Value));

                // The exemption object is always created, and its detail list is filled only when
                // dtSTCG_6FDed has rows. Unlike the land deductions, every row is taken without
                // entry-number matching, because this section has a single entry.
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 = new Exemptionordednus541();
                if (dtSTCG_6FDed.Rows.Count > 0)
                {
                    ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<Exemptionordednus541.ExemptionOrDednUs54DtlsJson>();
                    int loopTo2 = dtSTCG_6FDed.Rows.Count - 1;
                    for (Size = 0; Size <= loopTo2; Size++)
                    {
                        Exemptionordednus541.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54DtlsJsonCol = new Exemptionordednus541.ExemptionOrDednUs54DtlsJson();

                        // Here Col1 holds the section code and Col2 the amount, one column earlier
                        // than in the land deduction table, which uses Col1 for the entry number.
                        ExemptionOrDednUs54DtlsJsonCol.ExemptionSecCode = dtSTCG_6FDed.Rows[Size]["Col1"].ToString();
                        ExemptionOrDednUs54DtlsJsonCol.ExemptionAmount = (long)Math.Round(Conversion.Val(dtSTCG_6FDed.Rows[Size]["Col2"].ToString()));
                        // Details follow table row order, and a row with a zero amount still
                        // produces a detail.
                        ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJsonCol);
                    }

                }

                // Row 49 gives the exemption total and row 50 the gain; neither is derived from
                // the details just added.
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    49, 4].Value));
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                    50, 4].Value));
            }

            // F. Unutilized STCL

            string WithText = sprSTCG_Sheet1.Cells[51, 4].Text;
            // The flag is matched against the exact texts Yes and No. Any other text, such as
            // lowercase yes, a trailing space or an empty cell, gives X. The ?? guard keeps the
            // switch on a non-null string.
            switch (WithText ?? "")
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

            // UnutilizedCg is assigned only when dtSTCG_DeemedCG has rows, so with an empty table
            // the field is never set by this method. Each table row becomes one entry, in table
            // order.
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                if (dtSTCG_DeemedCG.Rows.Count > 0)
                {
                    ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                    int loopTo3 = dtSTCG_DeemedCG.Rows.Count - 1;
                    for (Size = 0; Size <= loopTo3; Size++)
                    {
                        UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson STCGSetoff = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();

                        // col1 and col3 are passed through as text without trimming, while col2 is
                        // trimmed before it is stored.
                        STCGSetoff.PrvYrInWhichAsstTrnsfrd = dtSTCG_DeemedCG.Rows[Size]["col1"].ToString();
                        STCGSetoff.SectionClmd = Strings.Trim(dtSTCG_DeemedCG.Rows[Size]["col2"].ToString());
                        STCGSetoff.YrInWhichAssetAcq = dtSTCG_DeemedCG.Rows[Size]["col3"].ToString();
                        // Both amounts are rounded to whole numbers, and a DBNull cell reads as an
                        // empty string and so as 0.
                        STCGSetoff.AmtUtilized = (long)Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[Size]["col4"].ToString()));
                        STCGSetoff.AmtUnutilized = (long)Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[Size]["col5"].ToString()));
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(STCGSetoff);
                    }

                }
            }

            // G.

            ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[53, 4].Value));
            // Rows 53 to 59 of column 4 feed the deemed and pass-through totals; row 56 is not
            // read.
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, 4].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, 4].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[57, 4].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[58, 4].Value));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[59, 4].Value));

            // H.

            if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
            {
                // The treaty section exists only when sprSTCG4_Sheet1 reports non-empty rows. The
                // loop reads rows 0 to NonEmptyRowCount - 1, and each row gives one entry with its
                // fields in columns 0 to 9.
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                int loopTo4 = sprSTCG4_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo4; Size++)
                {
                    // Column 0 is the amount, rounded to a whole number. Columns 1 to 4 and 7 are
                    // trimmed display text, and column 6 is cut to its first character.
                    NRICgDTAAJson.NRIDTAADtlsJson sprstcgdeductionsheet1Json = new NRICgDTAAJson.NRIDTAADtlsJson();
                    sprstcgdeductionsheet1Json.DTAAamt = (long)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[Size, 0].Value));
                    sprstcgdeductionsheet1Json.ItemNoincl = Strings.Trim(sprSTCG4_Sheet1.Cells[Size, 1].Text);
                    sprstcgdeductionsheet1Json.CountryName = Strings.Trim(sprSTCG4_Sheet1.Cells[Size, 2].Text);
                    sprstcgdeductionsheet1Json.CountryCodeExcludingIndia = Strings.Trim(sprSTCG4_Sheet1.Cells[Size, 3].Text);
                    sprstcgdeductionsheet1Json.DTAAarticle = Strings.Trim(sprSTCG4_Sheet1.Cells[Size, 4].Text);
                    // Rates are rounded to two decimals as doubles and then narrowed to float. For
                    // example, 7.125 becomes 7.12, because Math.Round sends an exact half to the
                    // even digit.
                    sprstcgdeductionsheet1Json.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[Size, 5].Value), 2);
                    // Only the first character of the displayed text is kept, so a cell showing
                    // Yes sends Y and an empty cell sends an empty string.
                    sprstcgdeductionsheet1Json.TaxRescertifiedFlag = Strings.Left(sprSTCG4_Sheet1.Cells[Size, 6].Text, 1);
                    sprstcgdeductionsheet1Json.SecITAct = Strings.Trim(sprSTCG4_Sheet1.Cells[Size, 7].Text);
                    sprstcgdeductionsheet1Json.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[Size, 8].Value), 2);
                    // Both the Act rate and the applicable rate get the same two-decimal rounding;
                    // an empty cell gives 0.
                    sprstcgdeductionsheet1Json.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[Size, 9].Value), 2);
                    ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Add(sprstcgdeductionsheet1Json);
                }

            }

            // The text box values are rounded to whole numbers. Rounding twice gives the same
            // result as rounding once, e.g. 1200.5 becomes 1200.
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg = (long)Math.Round(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text), 0));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg = (long)Math.Round(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text), 0));

            // I.

            ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG = (long)Math.Round(Conversion.Val(txtTotalCGSTCG.Text));

            // J.

            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
                // The buy-back loss section is built only when txtDividend22f holds a positive
                // number. The same text box gates the long-term buy-back section, so both appear
                // or neither does. The total comes from row 61.
                ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares = new ShortTermCapGainJSon.CapitalLossBuyBackSharesJson();
                {
                    ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[
                            61, 4].Value));
                    ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls = new List<ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson>();
                    // The loop always runs for rows 62, 63 and 64 and always appends three entries
                    // in that order. Each row maps to one rate code, STL20, STL30 or STLAR. The
                    // code and amount are set only when the row's value is zero or negative;
                    // otherwise the entry is appended with Rate and Amount at their defaults. For
                    // example, values -1000, 0 and 250 give STL20/-1000, STL30/0 and a third entry
                    // with no rate.
                    Int16 i = 62;
                    do
                    {
                        ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson STCGShareBuyBackDtls = new ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson();
                        if (i == 62 && Conversion.Val(sprSTCG_Sheet1.Cells[62, 4].Value) <= 0)
                        {
                            STCGShareBuyBackDtls.Rate = "STL20";
                            STCGShareBuyBackDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[62, 4].Value));
                        }

                        if (i == 63 && Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value) <= 0)
                        {
                            STCGShareBuyBackDtls.Rate = "STL30";
                            STCGShareBuyBackDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[63, 4].Value));
                        }

                        if (i == 64 && Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value) <= 0)
                        {
                            STCGShareBuyBackDtls.Rate = "STLAR";
                            STCGShareBuyBackDtls.Amount = (long)Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[64, 4].Value));
                        }

                        ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls.Add(STCGShareBuyBackDtls);
                        // The unchecked increment cannot wrap here, because i only moves from 62
                        // to 65, far below the Int16 limit.
                        i = (Int16)(unchecked(i + 1));
                    }
                    while (i <= 64);
                }
            }

            // Long Term Capital Gain

            ITR6.ScheduleCG.LongTermCapGain = new LongTermCapGainJSon();

            // A. Sale of land or building or both

            j = 4;

            // As in the short-term block, the detail list stays null until a qualifying column is
            // found.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild = new LongTermCapGainJSon.SaleofLandBuildJson();

            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;

            int Col3 = sprLTCGLand_Sheet1.ColumnCount - 1;
            for (x1 = 4; x1 <= Col3; x1++)
            {
                // This uses the same test as the short-term grid: a column is exported when row 4
                // or row 10 is nonzero. In this grid, row 10 is the one copied into TotalDedn.
                // From improvement cost onward the long-term rows sit one lower than the
                // short-term ones: 8 for improvement cost, 11 for balance, and 12 and 13 for
                // exemption total and gain.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, x1].Value) != 0 | Conversion.Val(sprLTCGLand_Sheet1.Cells[10, x1].Value) != 0)
                {
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls == null)
                    {
                        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                    }

                    LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson LTCGLandBuildJSonDtls = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                    {
                        LTCGLandBuildJSonDtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, x1].Value));
                        LTCGLandBuildJSonDtls.PropertyValuation = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, x1].Value));
                        LTCGLandBuildJSonDtls.FullConsideration50C = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, x1].Value));
                        LTCGLandBuildJSonDtls.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, x1].Value));
                        LTCGLandBuildJSonDtls.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[8, x1].Value));
                        LTCGLandBuildJSonDtls.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, x1].Value));
                        LTCGLandBuildJSonDtls.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, x1].Value));
                        // Rows 5, 7 and 14 of this grid are not read; the exemption total, gain
                        // and dates come from rows 12, 13, 15 and 16.
                        LTCGLandBuildJSonDtls.Balance = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, x1].Value));

                        // Exemption Under Section 54 and 54F

                        LTCGLandBuildJSonDtls.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                        // Deduction rows from dtLTCG_LandDed attach to the entry whose column is
                        // col1 + 3, the same numbering as the short-term tables. For example, a
                        // row with col1 = 1 lands on the entry from column 4.
                        if (dtLTCG_LandDed.Rows.Count > 0)
                        {
                            LTCGLandBuildJSonDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                            for (short i = 0, loopTo5 = (short)unchecked(dtLTCG_LandDed.Rows.Count - 1L); i <= loopTo5; i++)
                            {
                                if (Conversion.Val(dtLTCG_LandDed.Rows[i]["col1"].ToString()) == x1 - 3)
                                {
                                    ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54DtlsJsonCol = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                    ExemptionOrDednUs54DtlsJsonCol.ExemptionSecCode = dtLTCG_LandDed.Rows[i]["col2"].ToString();
                                    // Each matching deduction row becomes its own detail, with an
                                    // untrimmed section code and a rounded amount. A matching row
                                    // with a zero amount still produces a detail.
                                    ExemptionOrDednUs54DtlsJsonCol.ExemptionAmount = (long)Math.Round(Conversion.Val(dtLTCG_LandDed.Rows[i]["col3"].ToString()));
                                    LTCGLandBuildJSonDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJsonCol);
                                }
                            }

                        }

                        LTCGLandBuildJSonDtls.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, x1].Value));
                        LTCGLandBuildJSonDtls.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, x1].Value));

                        // Buyer rows are matched to the entry by col1 in the same way. The inner
                        // row-count test repeats the outer one, so the container and list are
                        // created together whenever dtLTCG_Land has any rows.
                        if (dtLTCG_Land.Rows.Count > 0)
                        {
                            LTCGLandBuildJSonDtls.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                            if (dtLTCG_Land.Rows.Count > 0)
                            {
                                LTCGLandBuildJSonDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                                for (short i = 0, loopTo6 = (short)unchecked(dtLTCG_Land.Rows.Count - 1L); i <= loopTo6; i++)
                                {
                                    if (Conversion.Val(dtLTCG_Land.Rows[i]["col1"].ToString()) == x1 - 3)
                                    {
                                        TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TrnsfImmblPrprtyDtlsCol = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                        TrnsfImmblPrprtyDtlsCol.NameOfBuyer = dtLTCG_Land.Rows[i]["col2"].ToString();
                                        // PAN and Aadhaar follow the short-term rules: exactly 10
                                        // and exactly 12 characters, untrimmed, or the field is
                                        // left unset.
                                        if (Strings.Len(dtLTCG_Land.Rows[i]["col3"].ToString()) == 10)
                                        {
                                            TrnsfImmblPrprtyDtlsCol.PANofBuyer = dtLTCG_Land.Rows[i]["col3"].ToString();
                                        }

                                        if (Strings.Len(dtLTCG_Land.Rows[i]["col4"].ToString()) == 12)
                                        {
                                            TrnsfImmblPrprtyDtlsCol.AaadhaarOfBuyer = dtLTCG_Land.Rows[i]["col4"].ToString();
                                        }

                                        // PercentageShare keeps its fraction, while Amount is
                                        // rounded to a whole number.
                                        TrnsfImmblPrprtyDtlsCol.PercentageShare = Conversion.Val(dtLTCG_Land.Rows[i]["col5"].ToString());
                                        TrnsfImmblPrprtyDtlsCol.Amount = (long)Math.Round(Conversion.Val(dtLTCG_Land.Rows[i]["col6"].ToString()));
                                        TrnsfImmblPrprtyDtlsCol.AddressOfProperty = dtLTCG_Land.Rows[i]["col7"].ToString();
                                        // col8 must hold numeric text for Conversions.ToLong, or
                                        // the call throws and the schedule stops building at this
                                        // buyer.
                                        TrnsfImmblPrprtyDtlsCol.PinCode = Conversions.ToLong(dtLTCG_Land.Rows[i]["col8"].ToString());
                                        TrnsfImmblPrprtyDtlsCol.StateCode = TPITRMod1.EncodeState(dtLTCG_Land.Rows[i]["col9"].ToString());
                                        LTCGLandBuildJSonDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtlsCol);
                                    }
                                }

                            }
                        }

                        // Each date here is converted only when Information.IsDate accepts the
                        // text. A blank or unreadable date leaves DateofPurchase or DateofSale
                        // unset instead of throwing.
                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[15, x1].Text))
                        {
                            LTCGLandBuildJSonDtls.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[15, x1].Text), "yyyy-MM-dd");
                        }

                        if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, x1].Text))
                        {
                            LTCGLandBuildJSonDtls.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, x1].Text), "yyyy-MM-dd");
                        }
                    }
                    // Entries are appended in column order, only after their dates have been set.
                    ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(LTCGLandBuildJSonDtls);
                }
            }

            // The long-term property total is read from its text box, not summed from the entries
            // just built.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty = (long)Math.Round(Conversion.Val(txtTotalLTCGImmblPrprty.Text));

            // Lesser of 2A

            double LEspr2A, LEopt;

            // Only the first row of dtLTCG_2a is read, and an empty table gives 0 for both values.
            if (dtLTCG_2a.Rows.Count > 0)
            {
                // Both values stay as doubles until they are copied below, where they are rounded,
                // e.g. 1250.5 becomes 1250.
                LEspr2A = Conversion.Val(dtLTCG_2a.Rows[0]["col1"].ToString());
                LEopt = Conversion.Val(dtLTCG_2a.Rows[0]["col2"].ToString());
            }
            else
            {
                LEspr2A = 0d;
                LEopt = 0d;
            }

            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls = new SlumpSaleInLtcgDtlsJson();
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg = new SlumpSaleInLtcgJson();

            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii = (long)Math.Round(LEspr2A);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii = (long)Math.Round(LEopt);

            // Rows 1 to 5 of column 4 of the long-term grid carry the slump-sale consideration,
            // net worth, balance, deduction and gain.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    1, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    2, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    3, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    4, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    5, 4].Value));

            // B.

            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable = new Proviso112ApplicableJson();
            {
                // The section code is always the fixed text 22, whatever the grid holds. The
                // amounts come from rows 17, 20, 22, 23, 24 and 26 of column 4, and rows 18, 19,
                // 21 and 25 are not read.
                ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
                ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls = new Proviso112ApplicableJson.Proviso112ApplicabledtlsJson();
                {
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            17, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new DeductSec48JSon();
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            20, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            22, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            23, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            24, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            26, 4].Value));
                }
            }

            // C.

            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A = new SaleOfEquityShareUs112AJson();
            {
                // Only the gain is exported for this section, from row 47. The non-resident
                // counterpart further down takes its gain from row 87 in the same way.
                ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    47, 4].Value));
            }

            // D. Non Resident 

            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 = new NRIProvisoSec48JSon();
            {
                // Only the balance, from row 51, is exported for this section.
                ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, 4].Value));
            }

            // E 

            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 = new NRIOnSec112and115JSon();
            // Exactly one entry is always added to this list. Its section code falls back to
            // 21ciii when row 57 compares equal to an empty string under vbTextCompare; otherwise
            // the trimmed text is used. A cell holding only spaces is therefore not treated as
            // empty, and it sends an empty code after trimming.
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson>();
            {
                NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson NRISecurJsonFoo = new NRIOnSec112and115JSon.NRIOnSec112and115DtlsJson();
                if (Strings.StrComp(sprLTCG_Sheet1.Cells[57, 4].Text, "", Constants.vbTextCompare) == 0)
                {
                    NRISecurJsonFoo.SectionCode = "21ciii";
                }
                else
                {
                    NRISecurJsonFoo.SectionCode = Strings.Trim(sprLTCG_Sheet1.Cells[57, 4].Text);
                }

                // Rows 59 to 63 give the consideration figures and rows 65 to 68 the costs. The
                // entry's balance comes from row 72 and the section total below from row 69; rows
                // 64, 70 and 71 are not read.
                NRISecurJsonFoo.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[59, 4].Value));
                NRISecurJsonFoo.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[60, 4].Value));
                NRISecurJsonFoo.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[61, 4].Value));
                NRISecurJsonFoo.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[62, 4].Value));
                NRISecurJsonFoo.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[63, 4].Value));
                NRISecurJsonFoo.DeductSec48 = new DeductSec48JSon();
                NRISecurJsonFoo.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[65, 4].Value));
                NRISecurJsonFoo.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[66, 4].Value));
                NRISecurJsonFoo.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[67, 4].Value));
                NRISecurJsonFoo.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[68, 4].Value));
                NRISecurJsonFoo.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[72, 4].Value));
                ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(NRISecurJsonFoo);
                ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.TotalNRIOnSec112and115 = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    69, 4].Value));
            }

            // F.

            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A = new NRISaleOfEquityShareUs112AJSon();
            {
                ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    87, 4].Value));
            }

            // G

            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls = new SaleofAssetNADtlsJson();
            {
                // The wrapper and the inner object are always created. Rows 92 to 96 give
                // consideration figures, 98 to 101 costs, 102 the balance, 103 the exemption total
                // and 104 the gain, and row 97 is not read.
                ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA = new SaleofAssetNAJson();
                {
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            92, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            93, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            94, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            95, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            96, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 = new DeductSec48JSon();
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            98, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            99, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            100, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            101, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            102, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                    // Every row of dtLTCG_9dDed becomes a detail, with no entry-number matching.
                    // Here Col1 is the trimmed section code and Col2 the amount.
                    if (dtLTCG_9dDed.Rows.Count > 0)
                    {
                        ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        int loopTo7 = dtLTCG_9dDed.Rows.Count - 1;
                        // Rows are read in table order, one detail per row, including rows whose
                        // amount is zero.
                        for (int i = 0; i <= loopTo7; i++)
                        {
                            ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson ExemptionOrDednUs54DtlsCol = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                            ExemptionOrDednUs54DtlsCol.ExemptionSecCode = Strings.Trim(dtLTCG_9dDed.Rows[i]["Col1"].ToString());
                            ExemptionOrDednUs54DtlsCol.ExemptionAmount = (long)Math.Round(Conversion.Val(dtLTCG_9dDed.Rows[i]["Col2"].ToString()));
                            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsCol);
                        }
                    }

                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            103, 4].Value));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            104, 4].Value));
                }
            }

            // H

            string WithText1 = sprLTCG_Sheet1.Cells[107, 4].Text;
            // Unlike the short-term flag, the all-caps NO is also accepted as No here. Yes must
            // still match exactly, and any other text, including an empty cell, gives X.
            switch (WithText1 ?? "")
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

            // UnutilizedCg is set only when dtLTCG_DeemedInc has rows. The short counter then
            // reads every row in order, using the same column layout as the short-term table.
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                short loopTo8 = (short)unchecked(dtLTCG_DeemedInc.Rows.Count - 1L);
                for (short i = 0; i <= loopTo8; i++)
                {
                    UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson LTCGSetoff = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();

                    // col1 and col3 pass through untrimmed, col2 is trimmed, and col4 and col5 are
                    // rounded amounts. A DBNull cell reads as an empty string and therefore gives
                    // 0 for the amounts.
                    LTCGSetoff.PrvYrInWhichAsstTrnsfrd = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                    LTCGSetoff.SectionClmd = Strings.Trim(dtLTCG_DeemedInc.Rows[i]["col2"].ToString());
                    LTCGSetoff.YrInWhichAssetAcq = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                    LTCGSetoff.AmtUtilized = (long)Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[i]["col4"].ToString()));
                    LTCGSetoff.AmtUnutilized = (long)Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[i]["col5"].ToString()));
                    ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(LTCGSetoff);
                }
            }

            // I.

            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[109, 4].Value));
            // Rows 109, 112, 115, 117 and 119 of column 4 are read, and the rows between them are
            // not.
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[112, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[115, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                    117, 4].Value));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[119, 4].Value));

            // J.

            if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
            {
                // The long-term treaty grid is read row by row like the short-term one, from row 0
                // to NonEmptyRowCount - 1.
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                int loopTo9 = sprDeduct9_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo9; Size++)
                {
                    NRICgDTAAJson.NRIDTAADtlsJson NRIDTAADtlsFoo = new NRICgDTAAJson.NRIDTAADtlsJson();
                    // Column 0 gives the rounded amount, and only columns 2 and 3 are trimmed.
                    // Columns 1, 4 and 7 are copied as displayed, spaces included. Column 6 is cut
                    // to its first character, and the rates in columns 5, 8 and 9 are rounded to
                    // two decimals and narrowed to float.
                    NRIDTAADtlsFoo.DTAAamt = (long)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[Size, 0].Value));
                    NRIDTAADtlsFoo.ItemNoincl = sprDeduct9_Sheet1.Cells[Size, 1].Text;
                    NRIDTAADtlsFoo.CountryName = Strings.Trim(sprDeduct9_Sheet1.Cells[Size, 2].Text);
                    NRIDTAADtlsFoo.CountryCodeExcludingIndia = Strings.Trim(sprDeduct9_Sheet1.Cells[Size, 3].Text);
                    NRIDTAADtlsFoo.DTAAarticle = sprDeduct9_Sheet1.Cells[Size, 4].Text;
                    NRIDTAADtlsFoo.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[Size, 5].Value), 2);
                    NRIDTAADtlsFoo.TaxRescertifiedFlag = Strings.Left(sprDeduct9_Sheet1.Cells[Size, 6].Text, 1);
                    NRIDTAADtlsFoo.SecITAct = sprDeduct9_Sheet1.Cells[Size, 7].Text;
                    NRIDTAADtlsFoo.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[Size, 8].Value), 2);
                    NRIDTAADtlsFoo.ApplicableRate = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[Size, 9].Value), 2);
                    ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtlsFoo);
                }
            }

            // These two totals are rounded once, which gives the same value as the double rounding
            // in the short-term block.
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg = (long)Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text));

            // K.

            if (Conversion.Val(txtDividend22f.Text) > 0)
            {
                // This section uses the same txtDividend22f test as the short-term buy-back
                // section. Only the total from row 122 is exported, with no per-rate details.
                ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares = new LongTermCapGainJSon.CapitalLossBuyBackSharesJson();
                {
                    ITR6.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares = (long)Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[
                            122, 4].Value));
                }
            }

            // L.

            ITR6.ScheduleCG.LongTermCapGain.TotalLTCG = (long)Math.Round(Conversion.Val(txtTotalLTCG.Text));
            // The schedule-wide totals are read from text boxes, not summed from the sections
            // built above.
            ITR6.ScheduleCG.SumOfCGIncm = (long)Math.Round(Conversion.Val(txtTotalCG.Text));
            ITR6.ScheduleCG.IncmFromVDATrnsf = (long)Math.Round(Conversion.Val(txtCGC2.Text));
            ITR6.ScheduleCG.IncChargeableHeadCapGain = (long)Math.Round(Conversion.Val(txtCGC3.Text));

            // DeducClaimInfo is always created, but each of its four lists is created only when
            // its grid reports non-empty rows. TotDeductClaim is read from its text box either
            // way.
            ITR6.ScheduleCG.DeducClaimInfo = new ScheduleCGJSon.DeducClaimInfoJSon();

            // Each row of the 54D grid becomes one claim. Columns 0, 2 and 5 are dates, 1 and 3
            // are amounts, 4 is the deducted amount, and 6 and 7 are account number and IFSC as
            // displayed text.
            if (sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson>();
                int loopTo10 = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo10; Size++)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson SprCGDeduction54DFoo = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson();
                    // A non-date in column 0 sends an empty string for DateofAcquisition, whereas
                    // the two other dates are simply left unset when their cells are not dates.
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[Size, 0].Text))
                    {
                        SprCGDeduction54DFoo.DateofAcquisition = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[Size, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        SprCGDeduction54DFoo.DateofAcquisition = "";
                    }

                    // Val of a blank or non-numeric cell is 0, so such a cell leaves
                    // CostofNewLandBuilding unset. A negative value is still written.
                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[Size, 1].Value) != 0d)
                    {
                        SprCGDeduction54DFoo.CostofNewLandBuilding = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[Size, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[Size, 2].Text))
                    {
                        SprCGDeduction54DFoo.DateofPurchase = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[Size, 2].Text).ToString("yyyy-MM-dd");
                    }

                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[Size, 3].Value) != 0d)
                    {
                        SprCGDeduction54DFoo.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[Size, 3].Value));
                    }

                    // AmtDeducted is written for every row, and it is 0 when the cell is blank.
                    SprCGDeduction54DFoo.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[Size, 4].Value));
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[Size, 5].Text))
                    {
                        SprCGDeduction54DFoo.DepositDate = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[Size, 5].Text).ToString("yyyy-MM-dd");
                    }

                    // Account number and IFSC are copied as displayed, without trimming or length
                    // checks.
                    SprCGDeduction54DFoo.AccountNo = sprCGDeduction54D_Sheet1.Cells[Size, 6].Text;
                    SprCGDeduction54DFoo.IFSC = sprCGDeduction54D_Sheet1.Cells[Size, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Add(SprCGDeduction54DFoo);
                }

            }
            // The 54EC grid has four columns: transfer date, amount invested, investment date and
            // deducted amount.
            if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson>();
                int loopTo11 = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo11; Size++)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson sprCGDeduction54ECFoo = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson();
                    // Only the transfer date falls back to an empty string; DateofInvestment stays
                    // unset when column 2 is not a date.
                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[Size, 0].Text))
                    {
                        sprCGDeduction54ECFoo.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[Size, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        sprCGDeduction54ECFoo.DateofTransfer = "";
                    }

                    // A zero or blank investment amount leaves AmtInvested unset, while
                    // AmtDeducted from column 3 is always written.
                    if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[Size, 1].Value) != 0d)
                    {
                        sprCGDeduction54ECFoo.AmtInvested = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[Size, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[Size, 2].Text))
                    {
                        sprCGDeduction54ECFoo.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[Size, 2].Text).ToString("yyyy-MM-dd");
                    }

                    sprCGDeduction54ECFoo.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[Size, 3].Value));
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(sprCGDeduction54ECFoo);
                }

            }

            // The 54G grid uses the same eight-column layout as the 54D grid, with DateofTransfer
            // in column 0 and CostofNewAsset in column 1.
            if (sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson>();
                int loopTo12 = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo12; Size++)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson SprCGDeduction54GFoo = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson();
                    // DateofTransfer falls back to an empty string, while DateofPurchase and
                    // DepositDate stay unset for non-date text.
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[Size, 0].Text))
                    {
                        SprCGDeduction54GFoo.DateofTransfer = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[Size, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        SprCGDeduction54GFoo.DateofTransfer = "";
                    }

                    // A zero in column 1 or 3 leaves CostofNewAsset or AmtDeposited unset, while
                    // column 4 is always written.
                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[Size, 1].Value) != 0d)
                    {
                        SprCGDeduction54GFoo.CostofNewAsset = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[Size, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[Size, 2].Text))
                    {
                        SprCGDeduction54GFoo.DateofPurchase = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[Size, 2].Text).ToString("yyyy-MM-dd");
                    }

                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[Size, 3].Value) != 0d)
                    {
                        SprCGDeduction54GFoo.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[Size, 3].Value));
                    }

                    SprCGDeduction54GFoo.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[Size, 4].Value));
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[Size, 5].Text))
                    {
                        SprCGDeduction54GFoo.DepositDate = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[Size, 5].Text).ToString("yyyy-MM-dd");
                    }

                    SprCGDeduction54GFoo.AccountNo = sprCGDeduction54G_Sheet1.Cells[Size, 6].Text;
                    SprCGDeduction54GFoo.IFSC = sprCGDeduction54G_Sheet1.Cells[Size, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Add(SprCGDeduction54GFoo);
                }

            }
            // The 54GA grid repeats the 54G layout column for column, with the same rules for
            // dates and zero amounts.
            if (sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson>();
                int loopTo13 = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo13; Size++)
                {
                    ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson DeducClaimDtlsUs54GA = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson();
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[Size, 0].Text))
                    {
                        DeducClaimDtlsUs54GA.DateofTransfer = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[Size, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeducClaimDtlsUs54GA.DateofTransfer = "";
                    }

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[Size, 1].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GA.CostofNewAsset = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[Size, 1].Value));
                    }

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[Size, 2].Text))
                    {
                        DeducClaimDtlsUs54GA.DateofPurchase = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[Size, 2].Text).ToString("yyyy-MM-dd");
                    }

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[Size, 3].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GA.AmtDeposited = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[Size, 3].Value));
                    }

                    DeducClaimDtlsUs54GA.AmtDeducted = (long)Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[Size, 4].Value));
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[Size, 5].Text))
                    {
                        DeducClaimDtlsUs54GA.DepositDate = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[Size, 5].Text).ToString("yyyy-MM-dd");
                    }

                    DeducClaimDtlsUs54GA.AccountNo = sprCGDeduction54GA_Sheet1.Cells[Size, 6].Text;
                    DeducClaimDtlsUs54GA.IFSC = sprCGDeduction54GA_Sheet1.Cells[Size, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.Add(DeducClaimDtlsUs54GA);
                }

            }
            ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim = (long)Math.Round(Conversion.Val(txtTotalDeductClaim.Text));
            // CurrYrLosses is read from fixed cells of the set-off grid. Row 0 feeds InLossSetOff,
            // rows 2 to 5 the short-term rate rows, rows 7 and 9 the long-term rows, row 10
            // TotLossSetOff and row 11 LossRemainSetOff. Column 2 is CurrYearIncome and column 12
            // is CurrYrCapGain.
            ITR6.ScheduleCG.CurrYrLosses = new CurrYrLossesJSon();
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff = new Inlosssetoff();
            // Row 0 reads columns 4, 5, 6, 7, 9 and 11; columns 8 and 10 are not read for this
            // row.
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    0, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per = new Instcg20per();
            // The 20 percent row reads columns 2, 5, 6, 7 and 12 of row 2, and no value from
            // column 4.
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    2, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    2, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    2, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    2, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg20Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    2, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per = new Instcg30per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    3, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    3, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    3, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    3, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    3, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate = new Instcgapprate();
            // The applicable-rate row reads columns 2, 4, 5, 7 and 12 of row 4, and no value from
            // column 6.
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    4, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    4, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    4, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    4, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    4, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate = new Instcgdtaarate();
            // The DTAA-rate row reads columns 2, 4, 5, 6 and 12 of row 5, and no value from column
            // 7.
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    5, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    5, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    5, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    5, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    5, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per = new Inltcg12_5per();
            // The long-term 12.5 percent row reads set-off columns 4 to 7 plus column 11. The
            // long-term DTAA row below reads columns 4 to 7 plus column 10.
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg12_5Per.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    7, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate = new Inltcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 2].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 10].Value));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    9, 12].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff = new Totlosssetoff();
            // Row 10 holds TotLossSetOff and row 11 LossRemainSetOff, each read from the same six
            // columns as row 0: 4, 5, 6, 7, 9 and 11.
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    10, 11].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff = new Lossremainsetoff();
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff20Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 4].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 5].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 6].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 7].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff12_5Per = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 9].Value));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = (long)Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[
                    11, 11].Value));
            // The accrual table uses rows 1 to 4 for the short-term groups, row 6 for the
            // long-term 12.5 percent group, row 8 for the long-term DTAA group and row 9 for the
            // VDA group. Rows 5 and 7 are not read. In each row, columns 1 to 5 fill the five
            // DateRange fields in order, from Upto15Of6 to Up16Of3To31Of3.
            ITR6.ScheduleCG.AccruOrRecOfCG = new AccruOrRecOfCGJSon();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per = new Shorttermunder20per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange = new Daterange();
            // Each cell is rounded to a whole number and an empty cell gives 0, so every range is
            // always present in the output.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    1, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    1, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    1, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder20Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    1, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per = new Shorttermunder30per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new Daterange1();
            // Row 2 supplies the 30 percent group, with the same column order as row 1.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    2, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    2, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    2, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    2, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    2, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate = new Shorttermunderapprate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new Daterange2();
            // Row 3 supplies the applicable-rate group.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    3, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    3, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    3, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    3, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    3, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate = new Shorttermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new Daterange3();
            // Row 4 supplies the DTAA-rate group, the last short-term row read.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    4, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    4, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    4, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    4, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    4, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per = new Longtermunder12_5per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange = new Daterange();
            // Row 6 supplies the long-term 12.5 percent group.
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    6, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    6, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    6, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    6, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder12_5Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    6, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate = new Longtermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new Daterange6();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    8, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    8, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    8, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    8, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    8, 5].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new VDATrnsfGainsUnder30Per();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new Daterange7();
            // Row 9 supplies the VDA group, the last row read from this table.
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    9, 1].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    9, 2].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    9, 3].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    9, 4].Value));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = (long)Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[
                    9, 5].Value));
            // Schedule112A is replaced only when sprCG112A_Sheet1 has rows. Otherwise the method
            // leaves ITR6.Schedule112A as it found it, so a value set earlier on the same object
            // survives.
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                // A new object and list replace any earlier ones, so rows are never merged with
                // output from a previous call.
                ITR6.Schedule112A = new Schedule112AJSon();
                ITR6.Schedule112A.Schedule112ADtls = new List<Schedule112ADtlsJSon>();
                int loopTo14 = sprCG112A_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo14; Size++)
                {
                    Schedule112ADtlsJSon Schedule112ADtlsJSonCol = new Schedule112ADtlsJSon();
                    // Column 0 is taken from the cell value rather than its display text, and
                    // column 1 is not read. Columns 2 and 3 give the ISIN and the name as
                    // displayed.
                    Schedule112ADtlsJSonCol.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[Size, 0].Value);
                    Schedule112ADtlsJSonCol.ISINCode = sprCG112A_Sheet1.Cells[Size, 2].Text;
                    Schedule112ADtlsJSonCol.ShareUnitName = sprCG112A_Sheet1.Cells[Size, 3].Text;

                    // Rows whose column 0 value is the text AE leave the unit count and the price
                    // per unit unset. Any other value, including a blank cell, sends both.
                    if (Conversions.ToString(sprCG112A_Sheet1.Cells[Size, 0].Value) != "AE")
                    {
                        // The count and price per unit keep their fractions, as do
                        // AcquisitionCost, FairMktValuePerShareunit and ExpExclCnctTransfer below.
                        // The other amounts are rounded to whole numbers, e.g. a sale value of
                        // 10250.5 becomes 10250.
                        Schedule112ADtlsJSonCol.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[Size, 4].Value);
                        Schedule112ADtlsJSonCol.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[Size, 5].Value);
                    }

                    Schedule112ADtlsJSonCol.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 6].Value));
                    Schedule112ADtlsJSonCol.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 7].Value));
                    Schedule112ADtlsJSonCol.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[Size, 8].Value);
                    Schedule112ADtlsJSonCol.LTCGBeforelower6and11 = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 9].Value));
                    Schedule112ADtlsJSonCol.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[Size, 10].Value);
                    Schedule112ADtlsJSonCol.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 11].Value));
                    Schedule112ADtlsJSonCol.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[Size, 12].Value);
                    Schedule112ADtlsJSonCol.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 13].Value));
                    Schedule112ADtlsJSonCol.Balance = (long)Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[Size, 14].Value));

                    ITR6.Schedule112A.Schedule112ADtls.Add(Schedule112ADtlsJSonCol);
                }

                // The eight totals come from text boxes, not summed from the rows above. They are
                // written only inside this branch, that is, only when the grid has rows.
                ITR6.Schedule112A.SaleValue112A = (long)Math.Round(Conversion.Val(txtSaleValue112A.Text));
                ITR6.Schedule112A.CostAcqWithoutIndx112A = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text));
                ITR6.Schedule112A.AcquisitionCost112A = (long)Math.Round(Conversion.Val(txtAcquisitionCost112A.Text));
                ITR6.Schedule112A.LTCGBeforelowerB1B2112A = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text));
                ITR6.Schedule112A.FairMktValueCapAst112A = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text));
                ITR6.Schedule112A.ExpExclCnctTransfer112A = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text));
                ITR6.Schedule112A.Deductions112A = (long)Math.Round(Conversion.Val(txtDeductions112A.Text));
                ITR6.Schedule112A.Balance112A = (long)Math.Round(Conversion.Val(txtBalance112A.Text));
            }

            // Schedule115AD mirrors Schedule112A. It is built only when sprCG115AD_Sheet1 has
            // rows, with the same fifteen-column layout, column 1 unread, the same AE test on
            // column 0 and the same split between rounded and unrounded fields.
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115AD = new Schedule115ADJSon();
                ITR6.Schedule115AD.Schedule115ADDtls = new List<Schedule115ADDtlsJSon>();
                int loopTo15 = sprCG115AD_Sheet1.NonEmptyRowCount - 1;
                for (Size = 0; Size <= loopTo15; Size++)
                {
                    // Each row is read exactly like a Schedule112A row, column for column, and
                    // appended in grid order.
                    Schedule115ADDtlsJSon sprCG115AD_Sheet1Json = new Schedule115ADDtlsJSon();
                    sprCG115AD_Sheet1Json.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[Size, 0].Value);
                    sprCG115AD_Sheet1Json.ISINCode = sprCG115AD_Sheet1.Cells[Size, 2].Text;
                    sprCG115AD_Sheet1Json.ShareUnitName = sprCG115AD_Sheet1.Cells[Size, 3].Text;

                    if (Conversions.ToString(sprCG115AD_Sheet1.Cells[Size, 0].Value) != "AE")
                    {
                        sprCG115AD_Sheet1Json.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 4].Value);
                        sprCG115AD_Sheet1Json.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 5].Value);
                    }

                    sprCG115AD_Sheet1Json.TotSaleValue = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 6].Value));
                    sprCG115AD_Sheet1Json.CostAcqWithoutIndx = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 7].Value));
                    sprCG115AD_Sheet1Json.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 8].Value);
                    sprCG115AD_Sheet1Json.LTCGBeforelower6and11 = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 9].Value));
                    sprCG115AD_Sheet1Json.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 10].Value);
                    sprCG115AD_Sheet1Json.TotFairMktValueCapAst = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 11].Value));
                    sprCG115AD_Sheet1Json.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 12].Value);
                    sprCG115AD_Sheet1Json.TotalDeductions = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 13].Value));
                    sprCG115AD_Sheet1Json.Balance = (long)Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[Size, 14].Value));
                    ITR6.Schedule115AD.Schedule115ADDtls.Add(sprCG115AD_Sheet1Json);
                }

                // These totals come from their own text boxes and are read only when the grid has
                // rows, so an empty grid leaves Schedule115AD untouched.
                ITR6.Schedule115AD.SaleValue115AD = (long)Math.Round(Conversion.Val(txtSaleValue115AD.Text));
                ITR6.Schedule115AD.CostAcqWithoutIndx115AD = (long)Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text));
                ITR6.Schedule115AD.AcquisitionCost115AD = (long)Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text));
                ITR6.Schedule115AD.LTCGBeforelowerB1B2115AD = (long)Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text));
                ITR6.Schedule115AD.FairMktValueCapAst115AD = (long)Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text));
                ITR6.Schedule115AD.ExpExclCnctTransfer115AD = (long)Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text));
                ITR6.Schedule115AD.Deductions115AD = (long)Math.Round(Conversion.Val(txtDeductions115AD.Text));
                ITR6.Schedule115AD.Balance115AD = (long)Math.Round(Conversion.Val(txtBalance115AD.Text));
            }
        }
    }
}
