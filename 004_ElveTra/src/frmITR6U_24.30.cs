/*
 * Builds the capital-gains part of an ITR6 JSON object (ScheduleCG, Schedule112A and
 * Schedule115AD) from the form's spreadsheet grids, DataTables and text boxes.
 * GenerateScheduleCGFor23 runs in one fixed order: short-term blocks, long-term blocks, deduction
 * claims, loss set-off, period-wise accrual, then the 112A and 115AD share rows. In the two land
 * grids each column from 4 onward is one property. Detail rows in the related DataTables are tied
 * to a property by a 1-based number in their first column. Most amounts go through RoundValObj,
 * and land dates go through DateTimeToString. Every call replaces the three schedules with new
 * objects, so the grids and text boxes must already hold the values to export.
 */
using System;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using Newtonsoft.Json;
using System.Collections.Generic;

namespace ElveTra
{
    public partial class frmITR6U_24 : Form
    {
        // Helper to convert object value with rounding (VB val replacement)
        private long RoundValObj(object value)
        {
            // Conversion.Val keeps a numeric cell value as its number. Text is read up to its
            // first non-numeric character and spaces are ignored, so "1250" gives 1250, "12abc"
            // gives 12, "1 000" gives 1000, and an empty string gives 0. A comma also ends the
            // number, so "1,200" yields 1.
            double v = Conversion.Val(value);
            // Math.Round with no mode rounds a half to the even neighbour: 2.5 becomes 2 and 3.5
            // becomes 4. Convert.ToInt64 then turns the result into the whole-number amount the
            // JSON fields hold. A value outside the range of long makes Convert.ToInt64 throw
            // OverflowException.
            return Convert.ToInt64(Math.Round(v));
        }

        // GenerateScheduleCGFor23 converted method
        private void GenerateScheduleCGFor23(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // The new ScheduleCG replaces whatever the caller's ITR6 held, so nothing from an
            // earlier call survives. Every field below is read again from the form controls.
            ITR6.ScheduleCG = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon();

            // === Short Term Capital Gains ===
            ITR6.ScheduleCG.ShortTermCapGain = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon();

            // --- Sale of land / building ---
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.SaleofLandBuildJson();
            // The list starts null and is created only when the first column passes the test
            // below. If no property column has data, SaleofLandBuildDtls stays null rather than
            // becoming an empty list.
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;

            // Loop through gridLand columns
            int columnCountSTCGLand = sprSTCGLand_Sheet1.ColumnCount - 1;

            // Loop over columns
            for (int colIdx = 4; colIdx <= columnCountSTCGLand; colIdx++)
            {
                // Check if any values non zero
                object val4 = sprSTCGLand_Sheet1.Cells[4, colIdx].Value;
                // Columns 0 to 3 of the land grid are never read; property columns run from 4 to
                // the last column. A column is taken only when row 4 or row 10 is nonzero. Row 4
                // is stored below as FullConsideration50C and row 10 as Balance. So a column whose
                // only entry is the sale value in row 2 is skipped entirely.
                object val10 = sprSTCGLand_Sheet1.Cells[10, colIdx].Value;
                // Val turns a blank cell into 0, so an untouched column fails both tests and adds
                // no entry.
                if (Conversion.Val(val4) != 0 || Conversion.Val(val10) != 0)
                {
                    // The list is created lazily, once, on the first qualifying column. Later
                    // qualifying columns append to the same list, so entries keep the
                    // left-to-right column order.
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls == null)
                        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon>();

                    // Each qualifying column yields exactly one detail object. Rows 2 to 4, 6 to
                    // 10, 11 to 12 and 14 to 15 are mapped to fields. Rows 5 and 13 of the column
                    // are not read.
                    var scgDtl = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon();

                    // Every amount goes through RoundValObj, so fractional cell values are rounded
                    // half to even before being stored as whole numbers.
                    scgDtl.FullConsideration = RoundValObj(sprSTCGLand_Sheet1.Cells[2, colIdx].Value);
                    scgDtl.PropertyValuation = RoundValObj(sprSTCGLand_Sheet1.Cells[3, colIdx].Value);
                    scgDtl.FullConsideration50C = RoundValObj(sprSTCGLand_Sheet1.Cells[4, colIdx].Value);
                    scgDtl.AquisitCost = RoundValObj(sprSTCGLand_Sheet1.Cells[6, colIdx].Value);
                    scgDtl.ImproveCost = RoundValObj(sprSTCGLand_Sheet1.Cells[7, colIdx].Value);
                    scgDtl.ExpOnTrans = RoundValObj(sprSTCGLand_Sheet1.Cells[8, colIdx].Value);
                    scgDtl.TotalDedn = RoundValObj(sprSTCGLand_Sheet1.Cells[9, colIdx].Value);
                    scgDtl.Balance = RoundValObj(sprSTCGLand_Sheet1.Cells[10, colIdx].Value);
                    // Dates come from the cell's displayed Text, not its Value, and pass through
                    // DateTimeToString. A qualifying column whose purchase or sale date cell does
                    // not parse as a date makes the conversion throw, which stops the whole
                    // method.
                    scgDtl.DateofPurchase = DateTimeToString(sprSTCGLand_Sheet1.Cells[14, colIdx].Text);
                    scgDtl.DateofSale = DateTimeToString(sprSTCGLand_Sheet1.Cells[15, colIdx].Text);

                    // The exemption object is created for every qualifying property, even when no
                    // deduction rows exist. Only its detail list depends on the DataTable.
                    scgDtl.ExemptionOrDednUs54 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon();

                    // Add deductions from dtSTCG_LandDed
                    if (dtSTCG_LandDed.Rows.Count > 0)
                    {
                        // The list is created whenever the table has any rows at all, even rows
                        // that belong to other properties. A property with no matching rows
                        // therefore carries an empty list, not null.
                        scgDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();

                        for (int d = 0; d < dtSTCG_LandDed.Rows.Count; d++)
                        {
                            // Col1 holds the 1-based property number, and colIdx - 3 turns the
                            // grid column into that number. Column 4 matches Col1 = 1, and column
                            // 7 matches Col1 = 4. Val makes "2" and "2.0" both match column 5. A
                            // DBNull Col1 becomes "" and then 0, which matches no column.
                            if (Conversion.Val(dtSTCG_LandDed.Rows[d]["Col1"].ToString()) == colIdx - 3)
                            {
                                var exDed = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                // Col2 is copied as the section code exactly as stored. Col3 is
                                // rounded like the grid amounts.
                                exDed.ExemptionSecCode = dtSTCG_LandDed.Rows[d]["Col2"].ToString();
                                exDed.ExemptionAmount = RoundValObj(dtSTCG_LandDed.Rows[d]["Col3"].ToString());
                                scgDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exDed);
                            }
                        }
                    }

                    // The grand total is read from grid row 11, not summed from the detail list
                    // built above. It is whatever figure the grid shows for that column.
                    scgDtl.ExemptionOrDednUs54.ExemptionGrandTotal = RoundValObj(sprSTCGLand_Sheet1.Cells[11, colIdx].Value);
                    // Row 12 gives the capital gain for the property. It is read after the
                    // exemptions only to follow the JSON shape; neither value depends on the other
                    // here.
                    scgDtl.CapgainonAssets = RoundValObj(sprSTCGLand_Sheet1.Cells[12, colIdx].Value);

                    // Add TrnsfImmblPrprty from dtSTCG_Land
                    if (dtSTCG_Land.Rows.Count > 0)
                    {
                        // As with the exemptions, the buyer object and list exist whenever the
                        // table has any row. A property with no matching buyer rows gets an empty
                        // list.
                        scgDtl.TrnsfImmblPrprty = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson();
                        scgDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();

                        for (int d = 0; d < dtSTCG_Land.Rows.Count; d++)
                        {
                            // Buyer rows use the same 1-based property number in Col1 as the
                            // deduction rows, so column 5 collects buyers whose Col1 is 2.
                            if (Conversion.Val(dtSTCG_Land.Rows[d]["Col1"].ToString()) == colIdx - 3)
                            {
                                var trnsf = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                trnsf.NameOfBuyer = dtSTCG_Land.Rows[d]["Col2"].ToString();

                                // The buyer's PAN is copied only when the text is exactly 10
                                // characters long. Any other length, including blank, leaves
                                // PANofBuyer unset.
                                if (Strings.Len(dtSTCG_Land.Rows[d]["Col3"].ToString()) == 10)
                                    trnsf.PANofBuyer = dtSTCG_Land.Rows[d]["Col3"].ToString();
                                // The Aadhaar number is kept only when the text is exactly 12
                                // characters. Other lengths leave AaadhaarOfBuyer unset.
                                if (Strings.Len(dtSTCG_Land.Rows[d]["Col4"].ToString()) == 12)
                                    trnsf.AaadhaarOfBuyer = dtSTCG_Land.Rows[d]["Col4"].ToString();

                                // The share percentage stays a double and is not rounded, so 33.33
                                // is stored as 33.33.
                                trnsf.PercentageShare = Conversion.Val(dtSTCG_Land.Rows[d]["Col5"].ToString());
                                // The buyer's amount is rounded half to even through RoundValObj,
                                // like the grid amounts.
                                trnsf.Amount = RoundValObj(dtSTCG_Land.Rows[d]["Col6"].ToString());
                                trnsf.AddressOfProperty = dtSTCG_Land.Rows[d]["Col7"].ToString();
                                // Conversions.ToLong needs numeric text in Col8. An empty or
                                // non-numeric pin code raises InvalidCastException for the whole
                                // export.
                                trnsf.PinCode = Conversions.ToLong(dtSTCG_Land.Rows[d]["Col8"].ToString());
                                trnsf.StateCode = TPITRMod1.EncodeState(dtSTCG_Land.Rows[d]["Col9"].ToString());

                                scgDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(trnsf);
                            }
                        }
                    }

                    // The detail is added only after its exemption and buyer lists are filled, so
                    // each list entry is complete once added.
                    ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(scgDtl);
                }
            }

            // --- Slump Sale in STCG ---
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.SlumpSaleInStcgJSon();

            // Only the first row of dtSTCG_2a is read; any further rows are ignored. When the
            // table is empty, both fair market values are set to 0 explicitly.
            if (dtSTCG_2a.Rows.Count > 0)
            {
                // The lookup "col1" here matches a column named "Col1" too, because DataRow
                // lookups by column name fall back to a case-insensitive match. This is why the
                // tables can be read with either spelling.
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = Convert.ToInt64(Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col1"].ToString())));
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = Convert.ToInt64(Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col2"].ToString())));
            }
            else
            {
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = 0;
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = 0;
            }

            // colSlump is the only value column read from sprSTCG. Every short-term block below
            // reads fixed rows of column 4.
            int colSlump = 4;

            // Rows 1 to 3 of the value column hold the slump-sale amounts in the order shown.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration = RoundValObj(sprSTCG_Sheet1.Cells[1, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision = RoundValObj(sprSTCG_Sheet1.Cells[2, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets = RoundValObj(sprSTCG_Sheet1.Cells[3, colSlump].Value);

            // --- Equity MF on STT ---
            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.EquityMFonSTTJSon>();
            // Exactly one EquityMFonSTT entry is always added, even when all its cells are zero.
            var eqmf = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.EquityMFonSTTJSon();

            // Determine MFSectionCode by substring in cell 4
            string mfSectionCell = Strings.Trim(sprSTCG_Sheet1.Cells[4, colSlump].Text);

            // The section code depends only on the trimmed cell text's prefix, and StartsWith is
            // case-sensitive. Text beginning "115AD" gives "5AD1biip". Text beginning "111A",
            // blank text, or any other text gives "1A".
            if (mfSectionCell.StartsWith("111A"))
                eqmf.MFSectionCode = "1A";
            else if (mfSectionCell.StartsWith("115AD"))
                eqmf.MFSectionCode = "5AD1biip";
            else
                eqmf.MFSectionCode = "1A"; // default

            // This block reads rows 5 and 7 to 13; row 6 is not read. The four deduction amounts
            // sit in rows 7 to 10.
            eqmf.EquityMFonSTTDtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtlsJSon();
            eqmf.EquityMFonSTTDtls.FullConsideration = RoundValObj(sprSTCG_Sheet1.Cells[5, colSlump].Value);
            eqmf.EquityMFonSTTDtls.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.DeductSec48JSon();
            eqmf.EquityMFonSTTDtls.DeductSec48.AquisitCost = RoundValObj(sprSTCG_Sheet1.Cells[7, colSlump].Value);
            eqmf.EquityMFonSTTDtls.DeductSec48.ImproveCost = RoundValObj(sprSTCG_Sheet1.Cells[8, colSlump].Value);
            eqmf.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = RoundValObj(sprSTCG_Sheet1.Cells[9, colSlump].Value);
            eqmf.EquityMFonSTTDtls.DeductSec48.TotalDedn = RoundValObj(sprSTCG_Sheet1.Cells[10, colSlump].Value);
            eqmf.EquityMFonSTTDtls.BalanceCG = RoundValObj(sprSTCG_Sheet1.Cells[11, colSlump].Value);
            eqmf.EquityMFonSTTDtls.LossSec94of7Or94of8 = RoundValObj(sprSTCG_Sheet1.Cells[12, colSlump].Value);
            eqmf.EquityMFonSTTDtls.CapgainonAssets = RoundValObj(sprSTCG_Sheet1.Cells[13, colSlump].Value);

            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Add(eqmf);

            // --- NRI Transaction Sec 48 ---
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRITransacSec48DtlJSon();
            // Rows 15 and 16 give the two NRI amounts, split by whether STT was paid.
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid = RoundValObj(sprSTCG_Sheet1.Cells[15, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid = RoundValObj(sprSTCG_Sheet1.Cells[16, colSlump].Value);

            // --- NRI Sec 115AD ---
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRISecur115ADJSon();
            // The 115AD block reads rows 19 to 23 and 25 to 31; row 24 is not read.
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[19, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[20, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA = RoundValObj(sprSTCG_Sheet1.Cells[21, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[22, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration = RoundValObj(sprSTCG_Sheet1.Cells[23, colSlump].Value);
            // Each block has its own deduction class (Deductsec481, Deductsec482 and so on), each
            // with the same four cost fields. Each block therefore builds its own instance, and
            // one object cannot be reused across blocks.
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec481();
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost = RoundValObj(sprSTCG_Sheet1.Cells[25, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost = RoundValObj(sprSTCG_Sheet1.Cells[26, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans = RoundValObj(sprSTCG_Sheet1.Cells[27, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn = RoundValObj(sprSTCG_Sheet1.Cells[28, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG = RoundValObj(sprSTCG_Sheet1.Cells[29, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8 = RoundValObj(sprSTCG_Sheet1.Cells[30, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets = RoundValObj(sprSTCG_Sheet1.Cells[31, colSlump].Value);

            // --- Sale on other Assets ---
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.SaleOnOtherAssetsJSon();
            // The other-assets block reads rows 34 to 38, 40 to 46, and later 47 to 48; row 39 is
            // not read.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[34, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[35, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA = RoundValObj(sprSTCG_Sheet1.Cells[36, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr = RoundValObj(sprSTCG_Sheet1.Cells[37, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration = RoundValObj(sprSTCG_Sheet1.Cells[38, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec482();
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost = RoundValObj(sprSTCG_Sheet1.Cells[40, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost = RoundValObj(sprSTCG_Sheet1.Cells[41, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans = RoundValObj(sprSTCG_Sheet1.Cells[42, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn = RoundValObj(sprSTCG_Sheet1.Cells[43, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG = RoundValObj(sprSTCG_Sheet1.Cells[44, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8 = RoundValObj(sprSTCG_Sheet1.Cells[45, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset = RoundValObj(sprSTCG_Sheet1.Cells[46, colSlump].Value);
            // The exemption object is always created for this block. Only its detail list depends
            // on dtSTCG_6FDed.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Exemptionordednus541();

            // Every row of dtSTCG_6FDed is added, with no property filter, because this block has
            // a single value column. Here Col1 is the section code and Col2 the amount, unlike the
            // land tables where Col1 is the property number.
            if (dtSTCG_6FDed.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Exemptionordednus541.ExemptionOrDednUs54DtlsJson>();
                for (int i = 0; i < dtSTCG_6FDed.Rows.Count; i++)
                {
                    var exDed = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Exemptionordednus541.ExemptionOrDednUs54DtlsJson();
                    exDed.ExemptionSecCode = dtSTCG_6FDed.Rows[i]["Col1"].ToString();
                    exDed.ExemptionAmount = RoundValObj(dtSTCG_6FDed.Rows[i]["Col2"].ToString());
                    ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exDed);
                }
            }

            // The grand total comes from row 47, not from summing the detail rows added above.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal = RoundValObj(sprSTCG_Sheet1.Cells[47, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets = RoundValObj(sprSTCG_Sheet1.Cells[48, colSlump].Value);

            // Unutilized STCG Flag
            string flagSTCG = sprSTCG_Sheet1.Cells[49, colSlump].Text;
            // The comparison is binary, so case matters. Exactly "Yes" gives "Y", exactly "No"
            // gives "N", and anything else, such as "yes", "NO" or blank, gives "X".
            if (Operators.CompareString(flagSTCG, "Yes", false) == 0)
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "Y";
            else if (Operators.CompareString(flagSTCG, "No", false) == 0)
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "N";
            else
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "X";

            // Unutilized Deemed CG
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                // UnutilizedCg is created only when the table has rows. Otherwise this method
                // leaves it as the fresh ShortTermCapGainJSon left it.
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson();
                if (dtSTCG_DeemedCG.Rows.Count > 0)
                {
                    ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                    for (int i = 0; i < dtSTCG_DeemedCG.Rows.Count; i++)
                    {
                        var cg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                        // The years are copied as stored text, and only the section column is
                        // trimmed. The two amounts are rounded half to even, the same way
                        // RoundValObj rounds.
                        cg.PrvYrInWhichAsstTrnsfrd = dtSTCG_DeemedCG.Rows[i]["col1"].ToString();
                        cg.SectionClmd = Strings.Trim(dtSTCG_DeemedCG.Rows[i]["col2"].ToString());
                        cg.YrInWhichAssetAcq = dtSTCG_DeemedCG.Rows[i]["col3"].ToString();
                        cg.AmtUtilized = Convert.ToInt64(Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[i]["col4"].ToString())));
                        cg.AmtUnutilized = Convert.ToInt64(Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[i]["col5"].ToString())));
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(cg);
                    }
                }
            }

            // The deemed and pass-through amounts come from rows 51 to 56; row 50 is not read.
            ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg = RoundValObj(sprSTCG_Sheet1.Cells[51, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg = RoundValObj(sprSTCG_Sheet1.Cells[52, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG = RoundValObj(sprSTCG_Sheet1.Cells[53, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per = RoundValObj(sprSTCG_Sheet1.Cells[54, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per = RoundValObj(sprSTCG_Sheet1.Cells[55, colSlump].Value);
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate = RoundValObj(sprSTCG_Sheet1.Cells[56, colSlump].Value);

            // NRI Cg DTAA
            if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
            {
                // The DTAA object and list exist only when the grid has rows, so an empty grid
                // leaves NRICgDTAA unset. Each grid row from 0 to NonEmptyRowCount minus one
                // becomes one entry, with columns 0 to 9 in a fixed order.
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson();
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson>();

                for (int i = 0; i < sprSTCG4_Sheet1.NonEmptyRowCount; i++)
                {
                    var nriDTAA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson();
                    // The DTAA amount is rounded to a whole number. The text columns are trimmed
                    // before being stored.
                    nriDTAA.DTAAamt = Convert.ToInt64(Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 0].Value)));
                    nriDTAA.ItemNoincl = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 1].Text);
                    nriDTAA.CountryName = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 2].Text);
                    nriDTAA.CountryCodeExcludingIndia = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 3].Text);
                    nriDTAA.DTAAarticle = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 4].Text);
                    // Rates are rounded to two decimals and then stored as float, so 15.678
                    // becomes 15.68.
                    nriDTAA.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 5].Value), 2);
                    // Only the first character of the certificate flag is kept, so "Yes" gives "Y"
                    // and a blank cell gives an empty string.
                    nriDTAA.TaxRescertifiedFlag = Strings.Left(sprSTCG4_Sheet1.Cells[i, 6].Text, 1);
                    nriDTAA.SecITAct = Strings.Trim(sprSTCG4_Sheet1.Cells[i, 7].Text);
                    nriDTAA.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 8].Value), 2);
                    nriDTAA.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[i, 9].Value), 2);
                    ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Add(nriDTAA);
                }
            }

            // Math.Round with 0 decimals works the same as the plain Math.Round used elsewhere:
            // halves go to the even neighbour.
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text), 0));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text), 0));
            // Convert.ToInt64 on a double also rounds half to even, so 10.5 gives 10 and 11.5
            // gives 12. The result matches the explicit rounding used on the lines above.
            ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG = Convert.ToInt64(Conversion.Val(txtTotalCGSTCG.Text));

            // === Long Term Capital Gains ===
            ITR6.ScheduleCG.LongTermCapGain = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon();

            // colSlump keeps the value 4, so the long-term grid is read from the same single value
            // column as the short-term grid.
            colSlump = 4;

            // --- Sale of land / building ---
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson();
            // As in the short-term block, the list stays null when no property column qualifies.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;

            int columnCountLTCGLand = sprLTCGLand_Sheet1.ColumnCount - 1;

            for (int colIdx = 4; colIdx <= columnCountLTCGLand; colIdx++)
            {
                // Row 7 of this grid holds the indexed cost, which shifts the later rows down by
                // one. So row 10 here is TotalDedn and Balance is row 11. The inclusion test
                // therefore checks the section 50C value or the total deductions.
                object val4 = sprLTCGLand_Sheet1.Cells[4, colIdx].Value;
                object val10 = sprLTCGLand_Sheet1.Cells[10, colIdx].Value;
                if (Conversion.Val(val4) != 0 || Conversion.Val(val10) != 0)
                {
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls == null)
                        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();

                    // Rows 2 to 4, 6 to 13 and 15 to 16 are mapped to fields. Rows 5 and 14 of the
                    // column are not read.
                    var lgtDtl = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson();

                    lgtDtl.FullConsideration = RoundValObj(sprLTCGLand_Sheet1.Cells[2, colIdx].Value);
                    lgtDtl.PropertyValuation = RoundValObj(sprLTCGLand_Sheet1.Cells[3, colIdx].Value);
                    lgtDtl.FullConsideration50C = RoundValObj(sprLTCGLand_Sheet1.Cells[4, colIdx].Value);
                    lgtDtl.AquisitCost = RoundValObj(sprLTCGLand_Sheet1.Cells[6, colIdx].Value);
                    lgtDtl.AquisitCostIndex = RoundValObj(sprLTCGLand_Sheet1.Cells[7, colIdx].Value);
                    lgtDtl.ImproveCost = RoundValObj(sprLTCGLand_Sheet1.Cells[8, colIdx].Value);
                    // The improvements object is always created. Its detail list is added only
                    // under the condition below.
                    lgtDtl.CostOfImprovements = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();

                    // Improvement details are built only when the improvement cost in row 8 is
                    // nonzero. With a zero there, CostOfImprovementsDtls stays unset even if
                    // dtLTCG_Improve has rows for this property.
                    if (Conversion.Val(sprLTCGLand_Sheet1.Cells[8, colIdx].Value) != 0)
                    {
                        // slno is declared inside the column loop, so numbering restarts at 1 for
                        // each property. If rows with col1 = 1, 2, 1 exist, column 4 gets entries
                        // numbered 1 and 2, and column 5 gets 1.
                        short slno = 1;
                        lgtDtl.CostOfImprovements.CostOfImprovementsDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();

                        for (int d = 0; d < dtLTCG_Improve.Rows.Count; d++)
                        {
                            if (Conversion.Val(dtLTCG_Improve.Rows[d]["col1"].ToString()) == colIdx - 3)
                            {
                                var impDtl = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                // slno is incremented only when a row matches, so the numbers stay
                                // consecutive for one property even when other properties' rows
                                // are interleaved.
                                impDtl.slno = (int)slno++;
                                impDtl.ImproveCost = RoundValObj(dtLTCG_Improve.Rows[d]["col2"].ToString());
                                // The improvement date is copied as raw text. Unlike
                                // DateofPurchase, it does not go through DateTimeToString.
                                impDtl.ImproveDate = dtLTCG_Improve.Rows[d]["col3"].ToString();
                                // The indexed cost of improvement is rounded half to even through
                                // RoundValObj, like ImproveCost above it.
                                impDtl.CostOfImpIndex = RoundValObj(dtLTCG_Improve.Rows[d]["col4"].ToString());

                                lgtDtl.CostOfImprovements.CostOfImprovementsDtls.Add(impDtl);
                            }
                        }
                    }

                    lgtDtl.ExpOnTrans = RoundValObj(sprLTCGLand_Sheet1.Cells[9, colIdx].Value);
                    lgtDtl.TotalDedn = RoundValObj(sprLTCGLand_Sheet1.Cells[10, colIdx].Value);
                    lgtDtl.Balance = RoundValObj(sprLTCGLand_Sheet1.Cells[11, colIdx].Value);
                    // The purchase and sale dates sit in rows 15 and 16 here, one row lower than
                    // in the short-term grid. They must parse as dates, or DateTimeToString
                    // throws.
                    lgtDtl.DateofPurchase = DateTimeToString(sprLTCGLand_Sheet1.Cells[15, colIdx].Text);
                    lgtDtl.DateofSale = DateTimeToString(sprLTCGLand_Sheet1.Cells[16, colIdx].Text);

                    lgtDtl.ExemptionOrDednUs54 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon();

                    if (dtLTCG_LandDed.Rows.Count > 0)
                    {
                        // As in the short-term case, the list exists whenever the table has any
                        // rows. It may be empty for a property with no matching deduction rows.
                        lgtDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        for (int d = 0; d < dtLTCG_LandDed.Rows.Count; d++)
                        {
                            // col1 is the same 1-based property number: column 4 matches 1 and
                            // column 6 matches 3.
                            if (Conversion.Val(dtLTCG_LandDed.Rows[d]["col1"].ToString()) == colIdx - 3)
                            {
                                var exDed = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                exDed.ExemptionSecCode = dtLTCG_LandDed.Rows[d]["col2"].ToString();
                                exDed.ExemptionAmount = RoundValObj(dtLTCG_LandDed.Rows[d]["col3"].ToString());
                                lgtDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exDed);
                            }
                        }
                    }

                    // The grand total and capital gain come from rows 12 and 13, again read from
                    // the grid rather than computed.
                    lgtDtl.ExemptionOrDednUs54.ExemptionGrandTotal = RoundValObj(sprLTCGLand_Sheet1.Cells[12, colIdx].Value);
                    lgtDtl.CapgainonAssets = RoundValObj(sprLTCGLand_Sheet1.Cells[13, colIdx].Value);

                    if (dtLTCG_Land.Rows.Count > 0)
                    {
                        lgtDtl.TrnsfImmblPrprty = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson();

                        if (dtLTCG_Land.Rows.Count > 0)
                        {
                            // The buyer list is created whenever dtLTCG_Land has rows, so a
                            // property with no matching buyers carries an empty list.
                            lgtDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            for (int d = 0; d < dtLTCG_Land.Rows.Count; d++)
                            {
                                if (Conversion.Val(dtLTCG_Land.Rows[d]["col1"].ToString()) == colIdx - 3)
                                {
                                    var trnsf = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    trnsf.NameOfBuyer = dtLTCG_Land.Rows[d]["col2"].ToString();

                                    // The PAN must be exactly 10 characters and the Aadhaar number
                                    // exactly 12 characters to be copied; otherwise the field
                                    // stays unset.
                                    if (Strings.Len(dtLTCG_Land.Rows[d]["col3"].ToString()) == 10)
                                        trnsf.PANofBuyer = dtLTCG_Land.Rows[d]["col3"].ToString();
                                    if (Strings.Len(dtLTCG_Land.Rows[d]["col4"].ToString()) == 12)
                                        trnsf.AaadhaarOfBuyer = dtLTCG_Land.Rows[d]["col4"].ToString();

                                    trnsf.PercentageShare = Conversion.Val(dtLTCG_Land.Rows[d]["col5"].ToString());
                                    trnsf.Amount = RoundValObj(dtLTCG_Land.Rows[d]["col6"].ToString());
                                    trnsf.AddressOfProperty = dtLTCG_Land.Rows[d]["col7"].ToString();
                                    // A blank or non-numeric pin code in col8 makes
                                    // Conversions.ToLong throw InvalidCastException, as in the
                                    // short-term block.
                                    trnsf.PinCode = Conversions.ToLong(dtLTCG_Land.Rows[d]["col8"].ToString());
                                    trnsf.StateCode = TPITRMod1.EncodeState(dtLTCG_Land.Rows[d]["col9"].ToString());

                                    lgtDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(trnsf);
                                }
                            }
                        }
                    }

                    ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(lgtDtl);
                }
            }

            // --- Slump Sale in LTCG ---
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Slumpsaleinltcg();
            // Slump-sale amounts come from rows 1 to 5 of the value column in the long-term grid.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration = RoundValObj(sprLTCG_Sheet1.Cells[1, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision = RoundValObj(sprLTCG_Sheet1.Cells[2, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance = RoundValObj(sprLTCG_Sheet1.Cells[3, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54 = RoundValObj(sprLTCG_Sheet1.Cells[4, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets = RoundValObj(sprLTCG_Sheet1.Cells[5, colSlump].Value);

            // --- Sale of Bonds Debentures ---
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Saleofbondsdebntr();
            // The bonds block reads row 7 and rows 9 to 13; row 8 is not read.
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration = RoundValObj(sprLTCG_Sheet1.Cells[7, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec483();
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost = RoundValObj(sprLTCG_Sheet1.Cells[9, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost = RoundValObj(sprLTCG_Sheet1.Cells[10, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans = RoundValObj(sprLTCG_Sheet1.Cells[11, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn = RoundValObj(sprLTCG_Sheet1.Cells[12, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG = RoundValObj(sprLTCG_Sheet1.Cells[13, colSlump].Value);

            // --- LTCG 112 Applicable (Listed Securities) ---
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Proviso112applicable();
            // Only text beginning "GDR" gives the code "5ACA1b". Text beginning "Listed
            // Securities", any other text, and a blank cell all give "22". The test is
            // case-sensitive.
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[16, colSlump].Text, "", false) != 0)
            {
                if (sprLTCG_Sheet1.Cells[16, colSlump].Text.StartsWith("Listed Securities"))
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
                else if (sprLTCG_Sheet1.Cells[16, colSlump].Text.StartsWith("GDR"))
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "5ACA1b";
                else
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
            }
            else
            {
                ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
            }

            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Proviso112applicabledtls();
            // This block reads row 17 and rows 19 to 23 of the value column.
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = RoundValObj(sprLTCG_Sheet1.Cells[17, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec484();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost = RoundValObj(sprLTCG_Sheet1.Cells[19, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost = RoundValObj(sprLTCG_Sheet1.Cells[20, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = RoundValObj(sprLTCG_Sheet1.Cells[21, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn = RoundValObj(sprLTCG_Sheet1.Cells[22, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = RoundValObj(sprLTCG_Sheet1.Cells[23, colSlump].Value);

            // --- Sale of Equity share Us 112A ---
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Saleofequityshareus112a();
            // Only the capital gain in row 40 is read for this block.
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets = RoundValObj(sprLTCG_Sheet1.Cells[40, colSlump].Value);

            // --- NRI Provisions Sec 48 ---
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRIProvisoSec48JSon();
            // Only BalanceCG from row 44 is read for this block.
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG = RoundValObj(sprLTCG_Sheet1.Cells[44, colSlump].Value);

            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRIOnSec112and115JSon();
            // This list always receives exactly one entry, built from the rows that follow.
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRIOnSec112and115JSon.Nrionsec112and115dtlsJson>();

            var nrisec112 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRIOnSec112and115JSon.Nrionsec112and115dtlsJson();

            // The blank test uses the untrimmed text. An empty cell gives "21ciii", but a cell
            // holding only spaces passes the test and becomes an empty SectionCode after Trim.
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[45, colSlump].Text, "", false) == 0)
            {
                nrisec112.SectionCode = "21ciii";
            }
            else
            {
                nrisec112.SectionCode = Strings.Trim(sprLTCG_Sheet1.Cells[45, colSlump].Text);
            }

            // The entry reads rows 47 to 51 and 53 to 57; row 52 is not read.
            nrisec112.FullValueConsdRecvUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[47, colSlump].Value);
            nrisec112.FairMrktValueUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[48, colSlump].Value);
            nrisec112.FullValueConsdSec50CA = RoundValObj(sprLTCG_Sheet1.Cells[49, colSlump].Value);
            nrisec112.FullValueConsdOthUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[50, colSlump].Value);
            nrisec112.FullConsideration = RoundValObj(sprLTCG_Sheet1.Cells[51, colSlump].Value);
            nrisec112.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec485();
            nrisec112.DeductSec48.AquisitCost = RoundValObj(sprLTCG_Sheet1.Cells[53, colSlump].Value);
            nrisec112.DeductSec48.ImproveCost = RoundValObj(sprLTCG_Sheet1.Cells[54, colSlump].Value);
            nrisec112.DeductSec48.ExpOnTrans = RoundValObj(sprLTCG_Sheet1.Cells[55, colSlump].Value);
            nrisec112.DeductSec48.TotalDedn = RoundValObj(sprLTCG_Sheet1.Cells[56, colSlump].Value);
            nrisec112.BalanceCG = RoundValObj(sprLTCG_Sheet1.Cells[57, colSlump].Value);

            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(nrisec112);

            // --- NRI sale of equity share Us 112A ---
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRISaleOfEquityShareUs112AJSon();
            // Only the capital gain in row 74 is read for this block.
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets = RoundValObj(sprLTCG_Sheet1.Cells[74, colSlump].Value);

            // --- Sale of Asset NA ---
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.SaleofAssetNAJSon();
            // This block reads rows 77 to 81 and 83 to 87; row 82 is not read.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[77, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[78, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA = RoundValObj(sprLTCG_Sheet1.Cells[79, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr = RoundValObj(sprLTCG_Sheet1.Cells[80, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration = RoundValObj(sprLTCG_Sheet1.Cells[81, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Deductsec486();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost = RoundValObj(sprLTCG_Sheet1.Cells[83, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost = RoundValObj(sprLTCG_Sheet1.Cells[84, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans = RoundValObj(sprLTCG_Sheet1.Cells[85, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn = RoundValObj(sprLTCG_Sheet1.Cells[86, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG = RoundValObj(sprLTCG_Sheet1.Cells[87, colSlump].Value);

            // The exemption object is always created. Its detail list depends on the test below.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54 = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon();

            // The detail list is built only when row 95 of the value column is nonzero. The same
            // row 95 is stored later as PassThrIncNatureLTCGUs112A. When the list is built, every
            // dtLTCG_9dDed row is added with no property filter: col1 is the trimmed section code
            // and col2 the amount.
            if (Conversion.Val(sprLTCG_Sheet1.Cells[95, colSlump].Value) != 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                for (int i = 0; i < dtLTCG_9dDed.Rows.Count; i++)
                {
                    var exDed = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                    exDed.ExemptionSecCode = Strings.Trim(dtLTCG_9dDed.Rows[i]["col1"].ToString());
                    exDed.ExemptionAmount = RoundValObj(dtLTCG_9dDed.Rows[i]["col2"].ToString());
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exDed);
                }
            }

            // The exemption total and capital gain come from rows 88 and 89, not from the detail
            // rows.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal = RoundValObj(sprLTCG_Sheet1.Cells[88, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets = RoundValObj(sprLTCG_Sheet1.Cells[89, colSlump].Value);

            // Unutilized LTCG Flag
            string flagLTCG = sprLTCG_Sheet1.Cells[90, colSlump].Text;
            // The test is binary. Exactly "Yes" gives "Y"; "NO" or "No" gives "N"; anything else,
            // including "YES", "yes" or blank, gives "X".
            if (Operators.CompareString(flagLTCG, "Yes", false) == 0)
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "Y";
            else if (Operators.CompareString(flagLTCG, "NO", false) == 0 || Operators.CompareString(flagLTCG, "No", false) == 0)
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "N";
            else
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "X";

            // Prior-year rows are exported only when the table has rows. Otherwise UnutilizedCg
            // stays as the fresh LongTermCapGainJSon left it.
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson();
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();

                for (int i = 0; i < dtLTCG_DeemedInc.Rows.Count; i++)
                {
                    var cg = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                    cg.PrvYrInWhichAsstTrnsfrd = dtLTCG_DeemedInc.Rows[i]["col1"].ToString();
                    cg.SectionClmd = Strings.Trim(dtLTCG_DeemedInc.Rows[i]["col2"].ToString());
                    cg.YrInWhichAssetAcq = dtLTCG_DeemedInc.Rows[i]["col3"].ToString();
                    cg.AmtUtilized = Convert.ToInt64(Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[i]["col4"].ToString())));
                    cg.AmtUnutilized = Convert.ToInt64(Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[i]["col5"].ToString())));

                    ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(cg);
                }
            }

            // The deemed and pass-through amounts come from rows 92 to 97 of the value column.
            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg = RoundValObj(sprLTCG_Sheet1.Cells[92, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg = RoundValObj(sprLTCG_Sheet1.Cells[93, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG = RoundValObj(sprLTCG_Sheet1.Cells[94, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A = RoundValObj(sprLTCG_Sheet1.Cells[95, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per = RoundValObj(sprLTCG_Sheet1.Cells[96, colSlump].Value);
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per = RoundValObj(sprLTCG_Sheet1.Cells[97, colSlump].Value);

            // NRI CG DTAA (Long Term)
            if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
            {
                // The long-term DTAA rows come from sprDeduct9 with the same ten-column layout as
                // the short-term DTAA grid. Here ItemNoincl, DTAAarticle and SecITAct are stored
                // untrimmed, while the country fields are trimmed.
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson();
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson>();

                for (int i = 0; i < sprDeduct9_Sheet1.NonEmptyRowCount; i++)
                {
                    var nriDTAA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson();
                    nriDTAA.DTAAamt = Convert.ToInt64(Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 0].Value)));
                    nriDTAA.ItemNoincl = sprDeduct9_Sheet1.Cells[i, 1].Text;
                    nriDTAA.CountryName = Strings.Trim(sprDeduct9_Sheet1.Cells[i, 2].Text);
                    nriDTAA.CountryCodeExcludingIndia = Strings.Trim(sprDeduct9_Sheet1.Cells[i, 3].Text);
                    nriDTAA.DTAAarticle = sprDeduct9_Sheet1.Cells[i, 4].Text;
                    nriDTAA.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 5].Value), 2);
                    nriDTAA.TaxRescertifiedFlag = Strings.Left(sprDeduct9_Sheet1.Cells[i, 6].Text, 1);
                    nriDTAA.SecITAct = sprDeduct9_Sheet1.Cells[i, 7].Text;
                    nriDTAA.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 8].Value), 2);
                    nriDTAA.ApplicableRate = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[i, 9].Value), 2);
                    ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Add(nriDTAA);
                }
            }

            // The DTAA totals are taken from the text boxes and are not summed from the grid rows
            // above.
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text)));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg = Convert.ToInt64(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text)));
            // These totals are read as shown in the text boxes. Convert.ToInt64 rounds half to
            // even: 99.5 gives 100 and 98.5 gives 98.
            ITR6.ScheduleCG.LongTermCapGain.TotalLTCG = Convert.ToInt64(Conversion.Val(txtTotalLTCG.Text));
            ITR6.ScheduleCG.SumOfCGIncm = Convert.ToInt64(Conversion.Val(txtTotalCG.Text));
            ITR6.ScheduleCG.IncmFromVDATrnsf = Convert.ToInt64(Conversion.Val(txtCGC2.Text));
            ITR6.ScheduleCG.IncChargeableHeadCapGain = Convert.ToInt64(Conversion.Val(txtCGC3.Text));

            // CGDeduc details
            ITR6.ScheduleCG.DeducClaimInfo = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon();

            // Each of the four deduction-claim grids is exported only when it has rows, so an
            // empty grid leaves its list unset. Each row from 0 to NonEmptyRowCount minus one
            // becomes one claim.
            if (sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson>();

                for (int i = 0; i < sprCGDeduction54D_Sheet1.NonEmptyRowCount; i++)
                {
                    var cgD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson();

                    // Information.IsDate checks the text before conversion, so a bad date never
                    // throws here. A valid date becomes yyyy-MM-dd. Only this first date falls
                    // back to an empty string; the other date fields stay unset when their text is
                    // not a date.
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 0].Text))
                        cgD.DateofAcquisition = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    else
                        cgD.DateofAcquisition = "";

                    // The cost and deposit amounts are set only when nonzero, so a zero leaves the
                    // field at its default. AmtDeducted is always set, even when it is zero.
                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 1].Value) != 0)
                        cgD.CostofNewLandBuilding = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 1].Value)));

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 2].Text))
                        cgD.DateofPurchase = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");

                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 3].Value) != 0)
                        cgD.AmtDeposited = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 3].Value)));

                    cgD.AmtDeducted = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[i, 4].Value)));

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[i, 5].Text))
                        cgD.DepositDate = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");

                    // The account number and IFSC are copied as displayed text, without trimming
                    // or checks.
                    cgD.AccountNo = sprCGDeduction54D_Sheet1.Cells[i, 6].Text;
                    cgD.IFSC = sprCGDeduction54D_Sheet1.Cells[i, 7].Text;

                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Add(cgD);
                }
            }

            // The 54EC grid uses only four columns: transfer date, amount invested, investment
            // date and amount deducted.
            if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson>();

                for (int i = 0; i < sprCGDeduction54EC_Sheet1.NonEmptyRowCount; i++)
                {
                    var cgEC = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson();

                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text))
                        cgEC.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    else
                        cgEC.DateofTransfer = "";

                    // As in the other claim grids, the amount invested is set only when nonzero,
                    // while AmtDeducted is always written.
                    if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 1].Value) != 0)
                        cgEC.AmtInvested = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 1].Value)));

                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text))
                        cgEC.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");

                    cgEC.AmtDeducted = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[i, 3].Value)));

                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(cgEC);
                }
            }

            // The 54G grid has the same eight-column layout as the 54D grid, with CostofNewAsset
            // in place of the land cost.
            if (sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson>();

                for (int i = 0; i < sprCGDeduction54G_Sheet1.NonEmptyRowCount; i++)
                {
                    var cgG = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson();

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 0].Text))
                        cgG.DateofTransfer = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    else
                        cgG.DateofTransfer = "";

                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 1].Value) != 0)
                        cgG.CostofNewAsset = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 1].Value)));

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 2].Text))
                        cgG.DateofPurchase = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");

                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 3].Value) != 0)
                        cgG.AmtDeposited = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 3].Value)));

                    cgG.AmtDeducted = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[i, 4].Value)));

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[i, 5].Text))
                        cgG.DepositDate = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");

                    cgG.AccountNo = sprCGDeduction54G_Sheet1.Cells[i, 6].Text;
                    cgG.IFSC = sprCGDeduction54G_Sheet1.Cells[i, 7].Text;

                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Add(cgG);
                }
            }

            // The 54GA grid repeats the 54G layout column for column.
            if (sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson>();

                for (int i = 0; i < sprCGDeduction54GA_Sheet1.NonEmptyRowCount; i++)
                {
                    var cgGA = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson();

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text))
                        cgGA.DateofTransfer = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[i, 0].Text).ToString("yyyy-MM-dd");
                    else
                        cgGA.DateofTransfer = "";

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 1].Value) != 0)
                        cgGA.CostofNewAsset = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 1].Value)));

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text))
                        cgGA.DateofPurchase = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[i, 2].Text).ToString("yyyy-MM-dd");

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 3].Value) != 0)
                        cgGA.AmtDeposited = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 3].Value)));

                    cgGA.AmtDeducted = Convert.ToInt64(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[i, 4].Value)));

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text))
                        cgGA.DepositDate = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[i, 5].Text).ToString("yyyy-MM-dd");

                    cgGA.AccountNo = sprCGDeduction54GA_Sheet1.Cells[i, 6].Text;
                    cgGA.IFSC = sprCGDeduction54GA_Sheet1.Cells[i, 7].Text;

                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.Add(cgGA);
                }
            }

            // The total deduction claimed is taken from the text box and is not summed from the
            // four grids.
            ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim = Convert.ToInt64(Conversion.Val(txtTotalDeductClaim.Text));

            // CurrYrLosses
            ITR6.ScheduleCG.CurrYrLosses = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.CurrYrLossesJSon();
            // In sprCGSetOffLOsses, row 0 holds the losses available. Rows 1 to 7 are the income
            // categories, row 8 the total set off, and row 9 the loss remaining. Columns 3 to 6
            // are the short-term loss categories and columns 7 to 9 the long-term ones.
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Inlosssetoff();
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Instcg15per();
            // For income rows, column 2 is current-year income and column 10 the gain after
            // set-off. Each short-term row skips the column of its own category: row 1 skips 3,
            // row 2 skips 4, row 3 skips 5, and row 4 skips 6. These rows do not read columns 7 to
            // 9.
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Instcg30per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Instcgapprate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Instcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Inltcg10per();
            // Long-term rows read all four short-term loss columns, and skip the long-term column
            // matching their own category. Row 5 skips 7, row 6 skips 8, and row 7 skips 9.
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Inltcg20per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Inltcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));

            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Totlosssetoff();
            // The total row reads only the loss columns 3 to 9, with no income or resulting-gain
            // column.
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value)));

            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Lossremainsetoff();
            // The remaining-loss row uses the same seven loss columns, taken from row 9.
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = Convert.ToInt64(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value)));

            // AccruOrRecOfCG
            ITR6.ScheduleCG.AccruOrRecOfCG = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.AccruOrRecOfCGJSon();

            // In sprSetOffCY, rows 0 to 7 each give one category, and columns 1 to 5 fill the five
            // DateRange fields in order; column 0 is not read. Each category has its own DateRange
            // class (Daterange to Daterange7), so each one is created separately.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Shorttermunder15per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value)));

            // Row 1 feeds the 30 per cent short-term category, with the same column-to-period
            // mapping as row 0.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Shorttermunder30per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange1();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value)));

            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Shorttermunderapprate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange2();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value)));

            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Shorttermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange3();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value)));

            // Rows 4 to 6 fill the three long-term categories, using the same five columns.
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Longtermunder10per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange4();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value)));

            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Longtermunder20per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange5();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value)));

            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Longtermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange6();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value)));

            // Row 7 fills the VDA category, the last row read from this grid.
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.VDATrnsfGainsUnder30Per();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Daterange7();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = Convert.ToInt64(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value)));

            // 112A Schedule
            ITR6.Schedule112A = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule112AJSon();
            // Schedule112A is always created. Its detail list exists only when the grid has rows,
            // and each grid row becomes one entry.
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule112A.Schedule112ADtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule112ADtlsJSon>();

                for (int i = 0; i < sprCG112A_Sheet1.NonEmptyRowCount; i++)
                {
                    var dtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule112ADtlsJSon();
                    // ShareOnOrBefore comes from the cell Value converted to a string, while ISIN
                    // and name come from the displayed Text.
                    dtls.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[i, 0].Value);
                    dtls.ISINCode = sprCG112A_Sheet1.Cells[i, 1].Text;
                    dtls.ShareUnitName = sprCG112A_Sheet1.Cells[i, 2].Text;

                    // The comparison with "AE" is binary. When the first column is exactly "AE",
                    // NumSharesUnits and SalePricePerShareUnit are left unset; any other value
                    // copies both.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[i, 0].Value, "AE", false))
                    {
                        dtls.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[i, 3].Value);
                        dtls.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[i, 4].Value);
                    }

                    // Totals such as sale value and balance are rounded to whole numbers.
                    // AcquisitionCost, FairMktValuePerShareunit, ExpExclCnctTransfer and the unit
                    // fields stay as unrounded doubles.
                    dtls.TotSaleValue = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 5].Value)));
                    dtls.CostAcqWithoutIndx = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 6].Value)));
                    dtls.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[i, 7].Value);
                    dtls.LTCGBeforelower6and11 = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 8].Value)));
                    dtls.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[i, 9].Value);
                    dtls.TotFairMktValueCapAst = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 10].Value)));
                    dtls.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[i, 11].Value);
                    dtls.TotalDeductions = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 12].Value)));
                    dtls.Balance = Convert.ToInt64(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[i, 13].Value)));

                    ITR6.Schedule112A.Schedule112ADtls.Add(dtls);
                }
            }

            // The schedule totals are read from the text boxes as shown. This method does not
            // recompute them from the detail rows above.
            ITR6.Schedule112A.SaleValue112A = Convert.ToInt64(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            ITR6.Schedule112A.CostAcqWithoutIndx112A = Convert.ToInt64(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            ITR6.Schedule112A.AcquisitionCost112A = Convert.ToInt64(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            ITR6.Schedule112A.LTCGBeforelowerB1B2112A = Convert.ToInt64(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            ITR6.Schedule112A.FairMktValueCapAst112A = Convert.ToInt64(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            ITR6.Schedule112A.ExpExclCnctTransfer112A = Convert.ToInt64(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            ITR6.Schedule112A.Deductions112A = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            ITR6.Schedule112A.Balance112A = Convert.ToInt64(Math.Round(Conversion.Val(txtBalance112A.Text)));

            // 115AD Schedule
            ITR6.Schedule115AD = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115ADJSon();
            // The 115AD grid is read with the same fourteen-column layout and the same "AE" rule
            // as the 112A grid.
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115AD.Schedule115ADDtls = new List<BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115ADDtlsJSon>();

                for (int i = 0; i < sprCG115AD_Sheet1.NonEmptyRowCount; i++)
                {
                    var dtls = new BriteRex.API21.ITR6U_24MainJson.ITRJSon.Schedule115ADDtlsJSon();
                    dtls.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[i, 0].Value);
                    dtls.ISINCode = sprCG115AD_Sheet1.Cells[i, 1].Text;
                    dtls.ShareUnitName = sprCG115AD_Sheet1.Cells[i, 2].Text;

                    // As in the 112A grid, a first column of exactly "AE" leaves the unit count
                    // and per-unit price unset.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[i, 0].Value, "AE", false))
                    {
                        dtls.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[i, 3].Value);
                        dtls.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[i, 4].Value);
                    }

                    dtls.TotSaleValue = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 5].Value)));
                    dtls.CostAcqWithoutIndx = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 6].Value)));
                    dtls.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[i, 7].Value);
                    dtls.LTCGBeforelower6and11 = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 8].Value)));
                    dtls.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[i, 9].Value);
                    dtls.TotFairMktValueCapAst = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 10].Value)));
                    dtls.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[i, 11].Value);
                    dtls.TotalDeductions = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 12].Value)));
                    dtls.Balance = Convert.ToInt64(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[i, 13].Value)));

                    ITR6.Schedule115AD.Schedule115ADDtls.Add(dtls);
                }
            }

            // The 115AD totals also come straight from their text boxes, rounded half to even.
            ITR6.Schedule115AD.SaleValue115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            ITR6.Schedule115AD.CostAcqWithoutIndx115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            ITR6.Schedule115AD.AcquisitionCost115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            ITR6.Schedule115AD.LTCGBeforelowerB1B2115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            ITR6.Schedule115AD.FairMktValueCapAst115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            ITR6.Schedule115AD.ExpExclCnctTransfer115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            ITR6.Schedule115AD.Deductions115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            ITR6.Schedule115AD.Balance115AD = Convert.ToInt64(Math.Round(Conversion.Val(txtBalance115AD.Text)));
        }

        // Helper to convert String (assumed datetime string) to "yyyy-MM-dd"
        private string DateTimeToString(string input)
        {
            // Conversions.ToDate parses the text using the current culture. Text it cannot parse,
            // including an empty string, raises an exception. A parsed date comes back as a
            // four-digit year, two-digit month and two-digit day joined by hyphens.
            return Strings.Format(Conversions.ToDate(input), "yyyy-MM-dd");
        }
    }
}
