/*
 * Builds the capital-gains part of an ITR6 return object from what the form currently shows in its
 * grids, DataTables and text boxes. It fills ScheduleCG, then Schedule112A and Schedule115AD, and
 * it replaces each of them with a new object, so any earlier contents are dropped. Short-term data
 * is read first, then long-term data, then the deduction-claim grids, the loss set-off matrix and
 * the accrual-by-date-range grid. Land and building sales are laid out one property per sheet
 * column, and child DataTables link to a property through their first column, which holds the
 * column index minus 3. Totals are copied from text boxes and sheet cells as displayed; nothing
 * here adds them up.
 */
using System;
using System.Collections.Generic;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using static BriteRex.API21.ITR6_24MainJson.ITRJSon;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {
        /// <summary>
        /// Fills ITR6 in place from form state alone; it takes no other input and returns nothing.
        /// Every grid, table and text box it reads must already hold final values when it is
        /// called, because nothing is validated or recomputed first.
        /// </summary>
        private void GenerateScheduleCGFor23(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // A fresh ScheduleCGJSon is created on each call, so a second call rebuilds the
            // schedule from scratch instead of adding to the first result.
            ITR6.ScheduleCG = new ScheduleCGJSon();
            ITR6.ScheduleCG.ShortTermCapGain = new ShortTermCapGainJSon();
            int I;
            int J;
            // iRow is the single sheet column that holds every one-value field of sprSTCG_Sheet1,
            // and later of sprLTCG_Sheet1; in those sheets the row index selects the field.
            short iRow = 4;
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild = new ShortTermCapGainJSon.SaleofLandBuildJson();
            // The detail list starts as null and is created only once a property column qualifies,
            // so a return with no short-term land sales leaves SaleofLandBuildDtls null rather
            // than an empty list.
            ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
            ShortTermCapGainJSon.EquityMFonSTTJSon _EquityMFonSTTJSon;
            NRIOnSec112and115JSon.Nrionsec112and115dtlsJson Nrionsec112and115dtlsJson;
            // In sprSTCGLand_Sheet1 each column from index 4 up to the last one is one property
            // sale, and the rows hold that sale's fields.
            var loopTo = sprSTCGLand_Sheet1.ColumnCount - 1;
            for (I = 4; I <= loopTo; I++)
            {
                // A column produces an entry only when row 4 or row 10 is non-zero. Val returns 0
                // for blank text, so an unused column is skipped. The non-short-circuit |
                // evaluates both cells every time.
                if (Conversion.Val(sprSTCGLand_Sheet1.Cells[4, I].Value) != 0d | Conversion.Val(sprSTCGLand_Sheet1.Cells[10, I].Value) != 0d)
                {
                    // The list is created on the first qualifying column only, so later columns
                    // append to that same list.
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon>();
                    }

                    var SaleofLandBuildDtlsJSon = new ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon();
                    // Each amount goes through Val, then Math.Round, then ToLong. Math.Round
                    // rounds halves to the even whole number, so 1234.5 becomes 1234 and 1235.5
                    // becomes 1236. ToLong throws if the value is outside the long range.
                    SaleofLandBuildDtlsJSon.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[2, I].Value)));
                    SaleofLandBuildDtlsJSon.PropertyValuation = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[3, I].Value)));
                    SaleofLandBuildDtlsJSon.FullConsideration50C = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[4, I].Value)));
                    SaleofLandBuildDtlsJSon.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[6, I].Value)));
                    SaleofLandBuildDtlsJSon.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[7, I].Value)));
                    SaleofLandBuildDtlsJSon.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[8, I].Value)));
                    SaleofLandBuildDtlsJSon.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[9, I].Value)));
                    SaleofLandBuildDtlsJSon.Balance = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[10, I].Value)));
                    // The purchase and sale dates in rows 14 and 15 are not checked with IsDate
                    // first. Text that does not convert to a date, blank text included, makes
                    // ToDate throw and stops the whole build. Valid text comes out in the form
                    // 2023-04-15.
                    SaleofLandBuildDtlsJSon.DateofPurchase = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[14, I].Text), "yyyy-MM-dd");
                    SaleofLandBuildDtlsJSon.DateofSale = Strings.Format(Conversions.ToDate(sprSTCGLand_Sheet1.Cells[15, I].Text), "yyyy-MM-dd");
                    // The exemption container is created for every qualifying property, so it is
                    // present even when no exemption rows exist.
                    SaleofLandBuildDtlsJSon.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                    // When dtSTCG_LandDed has any rows at all, every qualifying property gets a
                    // detail list, and it stays empty if none of those rows belong to that
                    // property.
                    if (dtSTCG_LandDed.Rows.Count > 0)
                    {
                        SaleofLandBuildDtlsJSon.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        // The whole table is scanned once per property column, so the work grows
                        // with the number of properties times the number of deduction rows.
                        var loopTo1 = (short)(dtSTCG_LandDed.Rows.Count - 1);
                        for (J = 0; J <= loopTo1; J++)
                        {
                            // Col1 holds the property number, and it is compared with I − 3.
                            // Property column 5 therefore collects the rows whose Col1 parses to
                            // 2.
                            if (Conversion.Val(dtSTCG_LandDed.Rows[J]["Col1"].ToString()) == I - 3)
                            {
                                var ExemptionOrDednUs54DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                // The section code is taken as the raw Col2 text, without
                                // trimming.
                                ExemptionOrDednUs54DtlsJson.ExemptionSecCode = dtSTCG_LandDed.Rows[J]["Col2"].ToString();
                                ExemptionOrDednUs54DtlsJson.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_LandDed.Rows[J]["Col3"].ToString())));
                                SaleofLandBuildDtlsJSon.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJson);
                            }
                        }
                    }

                    // ExemptionGrandTotal is read from sheet row 11 and is not the sum of the
                    // detail amounts added above, so the two agree only if the sheet keeps them in
                    // step.
                    SaleofLandBuildDtlsJSon.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[11, I].Value)));
                    SaleofLandBuildDtlsJSon.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCGLand_Sheet1.Cells[12, I].Value)));
                    // As with deductions, any row in dtSTCG_Land causes a transfer-detail list to
                    // be created for each qualifying property, even one with no matching rows.
                    if (dtSTCG_Land.Rows.Count > 0)
                    {
                        SaleofLandBuildDtlsJSon.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        SaleofLandBuildDtlsJSon.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                        var loopTo2 = (short)(dtSTCG_Land.Rows.Count - 1);
                        for (J = 0; J <= loopTo2; J++)
                        {
                            if (Conversion.Val(dtSTCG_Land.Rows[J]["Col1"].ToString()) == I - 3)
                            {
                                var TrnsfImmblPrprtyDtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                TrnsfImmblPrprtyDtlsJson.NameOfBuyer = dtSTCG_Land.Rows[J]["Col2"].ToString();
                                // The buyer's PANofBuyer is set only when Col3 is exactly 10
                                // characters long; any other length leaves the field unassigned
                                // instead of sending partial text.
                                if (Strings.Len(dtSTCG_Land.Rows[J]["Col3"].ToString()) == 10)
                                {
                                    TrnsfImmblPrprtyDtlsJson.PANofBuyer = dtSTCG_Land.Rows[J]["Col3"].ToString();
                                }

                                // The Aadhaar field is filled only for text of exactly 12
                                // characters; a shorter or longer value leaves it unassigned.
                                if (Strings.Len(dtSTCG_Land.Rows[J]["Col4"].ToString()) == 12)
                                {
                                    TrnsfImmblPrprtyDtlsJson.AaadhaarOfBuyer = dtSTCG_Land.Rows[J]["Col4"].ToString();
                                }

                                // PercentageShare keeps Val's double value without rounding, so a
                                // share of 33.33 is sent as 33.33.
                                TrnsfImmblPrprtyDtlsJson.PercentageShare = Conversion.Val(dtSTCG_Land.Rows[J]["Col5"].ToString());
                                TrnsfImmblPrprtyDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_Land.Rows[J]["Col6"].ToString())));
                                TrnsfImmblPrprtyDtlsJson.AddressOfProperty = dtSTCG_Land.Rows[J]["Col7"].ToString();
                                // PinCode uses ToLong on the raw text, not Val, so blank or
                                // non-numeric text throws instead of becoming 0.
                                TrnsfImmblPrprtyDtlsJson.PinCode = Conversions.ToLong(dtSTCG_Land.Rows[J]["Col8"].ToString());
                                // StateCode is whatever TPITRMod1.EncodeState returns for the Col9
                                // text.
                                TrnsfImmblPrprtyDtlsJson.StateCode = TPITRMod1.EncodeState(dtSTCG_Land.Rows[J]["Col9"].ToString());
                                SaleofLandBuildDtlsJSon.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtlsJson);
                            }
                        }
                    }

                    // The entry is added only after all its children are built; entries appear in
                    // column order, so the first qualifying column comes first.
                    ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtlsJSon);
                }
            }

            // The slump-sale object is always created, even when all of its amounts are zero.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg = new ShortTermCapGainJSon.SlumpSaleInStcgJSon();
            // Only the first row of dtSTCG_2a is read; any further rows are ignored.
            if (dtSTCG_2a.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col1"].ToString())));
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_2a.Rows[0]["col2"].ToString())));
            }
            else
            {
                // With no row present, both values are set to 0 explicitly, not left unassigned.
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii = 0L;
                ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii = 0L;
            }

            // Rows 1 to 3 of column 4 supply the slump-sale figures.
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[1, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[2, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[3, iRow].Value)));
            // EquityMFonSTT is a list but always gets exactly one entry here, built from column 4
            // of sprSTCG_Sheet1.
            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT = new List<ShortTermCapGainJSon.EquityMFonSTTJSon>();
            _EquityMFonSTTJSon = new ShortTermCapGainJSon.EquityMFonSTTJSon();
            // The section text in row 4 is trimmed and matched by prefix: text starting with
            // "111A" maps to "1A", and text starting with "115AD" maps to "5AD1biip".
            if (Strings.Trim(sprSTCG_Sheet1.Cells[4, iRow].Text).StartsWith("111A"))
            {
                _EquityMFonSTTJSon.MFSectionCode = "1A";
            }
            else if (Strings.Trim(sprSTCG_Sheet1.Cells[4, iRow].Text).StartsWith("115AD"))
            {
                _EquityMFonSTTJSon.MFSectionCode = "5AD1biip";
            }
            else
            {
                // Any other text, including a blank cell, also gets "1A", so this field is never
                // left empty.
                _EquityMFonSTTJSon.MFSectionCode = "1A";
            }

            // Rows 5 to 13 fill the detail block. Rows 7 to 10 are the three deduction parts and
            // their total, and row 6 is not read.
            _EquityMFonSTTJSon.EquityMFonSTTDtls = new ShortTermCapGainJSon.EquityMFonSTTJSon.EquityMFonSTTDtlsJSon();
            _EquityMFonSTTJSon.EquityMFonSTTDtls.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[5, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48 = new DeductSec48JSon();
            _EquityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[7, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[8, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[9, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[10, iRow].Value)));
            // BalanceCG, the loss entry and CapgainonAssets are copied from rows 11 to 13 as shown
            // in the sheet; no subtraction is done here.
            _EquityMFonSTTJSon.EquityMFonSTTDtls.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[11, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[12, iRow].Value)));
            _EquityMFonSTTJSon.EquityMFonSTTDtls.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[13, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT.Add(_EquityMFonSTTJSon);
            // Rows 15 and 16 hold the two amounts of the NRI transaction block.
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl = new NRITransacSec48DtlJSon();
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[15, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[16, iRow].Value)));
            // The NRI securities block repeats the other-asset layout: consideration parts in rows
            // 19 to 23, deductions in 25 to 28, and results in 29 to 31.
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD = new NRISecur115ADJSon();
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[19, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[20, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[21, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[22, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[23, iRow].Value)));
            // Each DeductSec48 block uses its own generated type (Deductsec481, Deductsec482 and
            // so on), so they cannot be swapped between sections even though they carry the same
            // four fields.
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 = new Deductsec481();
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[25, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[26, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[27, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[28, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[29, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[30, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[31, iRow].Value)));
            // The other-assets block uses rows 34 to 48 with the same layout as rows 19 to 31,
            // plus a deemed-gain row at 46 and an exemption total at 47.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets = new SaleOnOtherAssetsJSon();
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[34, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[35, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[36, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[37, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[38, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 = new Deductsec482();
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[40, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[41, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[42, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[43, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[44, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8 = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[45, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[46, iRow].Value)));
            // The exemption container for other assets is always created, and its details come
            // from a separate table, dtSTCG_6FDed.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 = new Exemptionordednus541();
            int arr;
            Exemptionordednus541.ExemptionOrDednUs54DtlsJson ExemOrDedus54dtls;
            // Unlike the land deduction tables, every row of dtSTCG_6FDed is copied with no
            // property filter; Col1 is the section code and Col2 the amount.
            if (dtSTCG_6FDed.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<Exemptionordednus541.ExemptionOrDednUs54DtlsJson>();
                var loopTo3 = dtSTCG_6FDed.Rows.Count - 1;
                for (arr = 0; arr <= loopTo3; arr++)
                {
                    ExemOrDedus54dtls = new Exemptionordednus541.ExemptionOrDednUs54DtlsJson();
                    ExemOrDedus54dtls.ExemptionSecCode = dtSTCG_6FDed.Rows[arr]["Col1"].ToString();
                    ExemOrDedus54dtls.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_6FDed.Rows[arr]["Col2"].ToString())));
                    ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemOrDedus54dtls);
                }
            }

            // The grand total again comes from the sheet (row 47), not from the rows just added.
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[47, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[48, iRow].Value)));
            // A null cell text is turned into "" so that the switch falls to the default branch
            // instead of failing.
            switch (sprSTCG_Sheet1.Cells[49, iRow].Text ?? "")
            {
                // Matching is exact and case-sensitive, so "Yes" gives "Y" while "YES" or " Yes"
                // falls to "X".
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
                        // Anything other than the two exact answers, including a blank cell, is
                        // sent as "X".
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag = "X";
                        break;
                    }
            }

            UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtls;
            // UnutilizedCg is assigned only when dtSTCG_DeemedCG has rows; otherwise the property
            // is not set at all.
            if (dtSTCG_DeemedCG.Rows.Count > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                if (dtSTCG_DeemedCG.Rows.Count > 0)
                {
                    ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                    var loopTo4 = dtSTCG_DeemedCG.Rows.Count - 1;
                    for (arr = 0; arr <= loopTo4; arr++)
                    {
                        UnutilizedCgPrvYrDtls = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                        // The year fields are copied as raw text, and only the section column is
                        // trimmed.
                        UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd = dtSTCG_DeemedCG.Rows[arr]["col1"].ToString();
                        UnutilizedCgPrvYrDtls.SectionClmd = Strings.Trim(dtSTCG_DeemedCG.Rows[arr]["col2"].ToString());
                        UnutilizedCgPrvYrDtls.YrInWhichAssetAcq = dtSTCG_DeemedCG.Rows[arr]["col3"].ToString();
                        // Columns col4 and col5 hold the utilized and unutilized amounts, rounded
                        // to whole numbers.
                        UnutilizedCgPrvYrDtls.AmtUtilized = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[arr]["col4"].ToString())));
                        UnutilizedCgPrvYrDtls.AmtUnutilized = Conversions.ToLong(Math.Round(Conversion.Val(dtSTCG_DeemedCG.Rows[arr]["col5"].ToString())));
                        ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(UnutilizedCgPrvYrDtls);
                    }
                }
            }

            // Rows 51 to 56 of column 4 supply the deemed-gain and pass-through amounts; row 50 is
            // not read.
            ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[51, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[52, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[53, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[54, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[55, iRow].Value)));
            ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG_Sheet1.Cells[56, iRow].Value)));
            NRICgDTAAJson.NRIDTAADtlsJson NRIDTAADtls;
            // The DTAA grid uses rows as entries and fixed columns as fields, unlike the property
            // sheets above. Rows 0 to NonEmptyRowCount − 1 are read, so a count of 3 reads rows 0,
            // 1 and 2.
            if (sprSTCG4_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                var loopTo6 = sprSTCG4_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo6; I++)
                {
                    NRIDTAADtls = new NRICgDTAAJson.NRIDTAADtlsJson();
                    // Column 0 is the amount, rounded to a whole number; columns 1 to 4 are
                    // trimmed text fields.
                    NRIDTAADtls.DTAAamt = Conversions.ToLong(Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[I, 0].Value)));
                    NRIDTAADtls.ItemNoincl = Strings.Trim(sprSTCG4_Sheet1.Cells[I, 1].Text);
                    NRIDTAADtls.CountryName = Strings.Trim(sprSTCG4_Sheet1.Cells[I, 2].Text);
                    NRIDTAADtls.CountryCodeExcludingIndia = Strings.Trim(sprSTCG4_Sheet1.Cells[I, 3].Text);
                    NRIDTAADtls.DTAAarticle = Strings.Trim(sprSTCG4_Sheet1.Cells[I, 4].Text);
                    // Rates are rounded to two decimals and stored as float, so 10.126 becomes
                    // 10.13.
                    NRIDTAADtls.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[I, 5].Value), 2);
                    // Only the first character of column 6 is kept, so "Yes" becomes "Y" and a
                    // blank cell gives "".
                    NRIDTAADtls.TaxRescertifiedFlag = Strings.Left(sprSTCG4_Sheet1.Cells[I, 6].Text, 1);
                    NRIDTAADtls.SecITAct = Strings.Trim(sprSTCG4_Sheet1.Cells[I, 7].Text);
                    NRIDTAADtls.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[I, 8].Value), 2);
                    NRIDTAADtls.ApplicableRate = (float)Math.Round(Conversion.Val(sprSTCG4_Sheet1.Cells[I, 9].Value), 2);
                    ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtls);
                }
            }

            // The short-term totals are read from text boxes as displayed and rounded to whole
            // numbers; they must already have been recalculated before this method runs.
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg = Conversions.ToLong(Math.Round(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text), 0)));
            ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg = Conversions.ToLong(Math.Round(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAAStcg.Text), 0)));
            ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalCGSTCG.Text)));
            // The long-term half mirrors the short-term one: property columns first, then
            // one-value fields in column 4 of sprLTCG_Sheet1, then DTAA rows.
            ITR6.ScheduleCG.LongTermCapGain = new LongTermCapGainJSon();
            // iRow is set to 4 again, so long-term one-value fields are read from the same column
            // index as the short-term ones.
            iRow = 4;

            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild = new LongTermCapGainJSon.SaleofLandBuildJson();
            // As on the short-term side, the long-term land list stays null unless at least one
            // property column qualifies.
            ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = null;
            var loopTo7 = sprLTCGLand_Sheet1.ColumnCount - 1;
            for (I = 4; I <= loopTo7; I++)
            {
                // The same rule applies here: a property column is emitted when row 4 or row 10 is
                // non-zero.
                if (Conversion.Val(sprLTCGLand_Sheet1.Cells[4, I].Value) != 0d | Conversion.Val(sprLTCGLand_Sheet1.Cells[10, I].Value) != 0d)
                {
                    if (Information.IsNothing(ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls))
                    {
                        ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson>();
                    }

                    var SaleofLandBuildDtlsJson = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson();
                    SaleofLandBuildDtlsJson.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[2, I].Value)));
                    SaleofLandBuildDtlsJson.PropertyValuation = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[3, I].Value)));
                    SaleofLandBuildDtlsJson.FullConsideration50C = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[4, I].Value)));
                    SaleofLandBuildDtlsJson.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[6, I].Value)));
                    // This sheet has an extra indexed-cost row at 7, so every field from row 7
                    // down sits one row lower than in the short-term land sheet; for example, the
                    // dates are in rows 15 and 16 instead of 14 and 15.
                    SaleofLandBuildDtlsJson.AquisitCostIndex = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[7, I].Value)));
                    SaleofLandBuildDtlsJson.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[8, I].Value)));
                    // The CostOfImprovements container is always created; its detail list exists
                    // only when the improvement cost in row 8 is non-zero.
                    SaleofLandBuildDtlsJson.CostOfImprovements = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson();
                    if (Conversion.Val(sprLTCGLand_Sheet1.Cells[8, I].Value) != 0d)
                    {
                        // K numbers the improvements of one property from 1, and it counts only
                        // matching rows. If rows 0 and 3 of dtLTCG_Improve belong to property 2,
                        // they get slno 1 and 2.
                        short K = 1;
                        SaleofLandBuildDtlsJson.CostOfImprovements.CostOfImprovementsDtls = new List<LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson>();
                        var loopTo8 = (short)(dtLTCG_Improve.Rows.Count - 1);
                        for (J = 0; J <= loopTo8; J++)
                        {
                            // Improvement rows are linked to the property column by col1 = I − 3,
                            // the same rule the deduction and transfer tables use.
                            if (Conversion.Val(dtLTCG_Improve.Rows[J]["col1"].ToString()) == I - 3)
                            {
                                var CostOfImprovementsDtlsJson = new LongTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson();
                                CostOfImprovementsDtlsJson.slno = K;
                                CostOfImprovementsDtlsJson.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_Improve.Rows[J]["col2"].ToString())));
                                // ImproveDate is the raw col3 text and is not reformatted like the
                                // sale and purchase dates.
                                CostOfImprovementsDtlsJson.ImproveDate = dtLTCG_Improve.Rows[J]["col3"].ToString();
                                CostOfImprovementsDtlsJson.CostOfImpIndex = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_Improve.Rows[J]["col4"].ToString())));
                                SaleofLandBuildDtlsJson.CostOfImprovements.CostOfImprovementsDtls.Add(CostOfImprovementsDtlsJson);
                                K = (short)(K + 1);
                            }
                        }
                    }

                    // Rows 9 to 11 hold transfer expenses, total deductions and balance.
                    SaleofLandBuildDtlsJson.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[9, I].Value)));
                    SaleofLandBuildDtlsJson.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[10, I].Value)));
                    SaleofLandBuildDtlsJson.Balance = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[11, I].Value)));
                    // As on the short-term side, these dates are converted without an IsDate
                    // check, so unparsable text throws.
                    SaleofLandBuildDtlsJson.DateofPurchase = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[15, I].Text), "yyyy-MM-dd");
                    SaleofLandBuildDtlsJson.DateofSale = Strings.Format(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[16, I].Text), "yyyy-MM-dd");
                    SaleofLandBuildDtlsJson.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
                    // Each long-term property with any rows in dtLTCG_LandDed gets a detail list,
                    // possibly empty, filled from rows whose col1 equals I − 3.
                    if (dtLTCG_LandDed.Rows.Count > 0)
                    {
                        SaleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                        var loopTo9 = (short)(dtLTCG_LandDed.Rows.Count - 1);
                        for (J = 0; J <= loopTo9; J++)
                        {
                            if (Conversion.Val(dtLTCG_LandDed.Rows[J]["col1"].ToString()) == I - 3)
                            {
                                var ExemptionOrDednUs54DtlsJson = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                                ExemptionOrDednUs54DtlsJson.ExemptionSecCode = dtLTCG_LandDed.Rows[J]["col2"].ToString();
                                ExemptionOrDednUs54DtlsJson.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_LandDed.Rows[J]["col3"].ToString())));
                                SaleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(ExemptionOrDednUs54DtlsJson);
                            }
                        }
                    }

                    // Rows 12 and 13 give the exemption total and the resulting gain, copied as
                    // shown.
                    SaleofLandBuildDtlsJson.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[12, I].Value)));
                    SaleofLandBuildDtlsJson.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCGLand_Sheet1.Cells[13, I].Value)));
                    // Transfer details follow the short-term rules: the PAN and Aadhaar length
                    // checks, PinCode via ToLong, and the state via EncodeState.
                    if (dtLTCG_Land.Rows.Count > 0)
                    {
                        SaleofLandBuildDtlsJson.TrnsfImmblPrprty = new TrnsfImmblPrprtyJson();
                        if (dtLTCG_Land.Rows.Count > 0)
                        {
                            SaleofLandBuildDtlsJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls = new List<TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson>();
                            var loopTo10 = (short)(dtLTCG_Land.Rows.Count - 1);
                            for (J = 0; J <= loopTo10; J++)
                            {
                                if (Conversion.Val(dtLTCG_Land.Rows[J]["col1"].ToString()) == I - 3)
                                {
                                    var TrnsfImmblPrprtyDtlsJson = new TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson();
                                    TrnsfImmblPrprtyDtlsJson.NameOfBuyer = dtLTCG_Land.Rows[J]["col2"].ToString();
                                    // A value of any length other than 10 leaves PANofBuyer
                                    // unassigned.
                                    if (Strings.Len(dtLTCG_Land.Rows[J]["col3"].ToString()) == 10)
                                    {
                                        TrnsfImmblPrprtyDtlsJson.PANofBuyer = dtLTCG_Land.Rows[J]["col3"].ToString();
                                    }

                                    if (Strings.Len(dtLTCG_Land.Rows[J]["col4"].ToString()) == 12)
                                    {
                                        TrnsfImmblPrprtyDtlsJson.AaadhaarOfBuyer = dtLTCG_Land.Rows[J]["col4"].ToString();
                                    }

                                    TrnsfImmblPrprtyDtlsJson.PercentageShare = Conversion.Val(dtLTCG_Land.Rows[J]["col5"].ToString());
                                    TrnsfImmblPrprtyDtlsJson.Amount = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_Land.Rows[J]["col6"].ToString())));
                                    TrnsfImmblPrprtyDtlsJson.AddressOfProperty = dtLTCG_Land.Rows[J]["col7"].ToString();
                                    // Blank or non-numeric col8 text makes ToLong throw and ends
                                    // the build.
                                    TrnsfImmblPrprtyDtlsJson.PinCode = Conversions.ToLong(dtLTCG_Land.Rows[J]["col8"].ToString());
                                    TrnsfImmblPrprtyDtlsJson.StateCode = TPITRMod1.EncodeState(dtLTCG_Land.Rows[J]["col9"].ToString());
                                    SaleofLandBuildDtlsJson.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls.Add(TrnsfImmblPrprtyDtlsJson);
                                }
                            }
                        }
                    }

                    // The finished property entry is appended only after its improvement,
                    // exemption and transfer children are filled.
                    ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls.Add(SaleofLandBuildDtlsJson);
                }
            }

            // The long-term slump sale reads all five of its values from rows 1 to 5 of column 4;
            // there is no separate table as on the short-term side.
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg = new Slumpsaleinltcg();
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[1, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[2, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[3, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54 = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[4, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[5, iRow].Value)));
            // The bonds and debentures block uses rows 7 to 13, with the deduction parts in rows 9
            // to 12; row 8 is not read.
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr = new Saleofbondsdebntr();
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[7, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 = new Deductsec483();
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[9, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[10, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[11, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[12, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[13, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable = new Proviso112applicable();
            // CompareString with a false text-compare flag is a binary comparison, and it treats a
            // null text the same as "", so a blank cell takes the else branch.
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[16, iRow].Text, "", false) != 0)
            {
                // Prefix matching on row 16 is case-sensitive. Text starting with "Listed
                // Securities" gives "22", and so does any text without a recognised prefix.
                if (sprLTCG_Sheet1.Cells[16, iRow].Text.StartsWith("Listed Securities"))
                {
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
                }
                else if (sprLTCG_Sheet1.Cells[16, iRow].Text.StartsWith("GDR"))
                {
                    // Only text beginning with "GDR" selects "5ACA1b"; every other case, blank
                    // included, ends up as "22".
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "5ACA1b";
                }
                else
                {
                    ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
                }
            }
            else
            {
                ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode = "22";
            }

            // The details block reads consideration from row 17, deductions from rows 19 to 22 and
            // the balance from row 23.
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls = new Proviso112applicabledtls();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[17, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 = new Deductsec484();
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[19, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[20, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[21, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[22, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[23, iRow].Value)));
            // Only CapgainonAssets is filled for the 112A sale, from row 40; the share-level
            // detail goes into Schedule112A at the end.
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A = new Saleofequityshareus112a();
            ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[40, iRow].Value)));
            // Only the balance is sent for this block, from row 44.
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 = new NRIProvisoSec48JSon();
            ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[44, iRow].Value)));
            // The list always holds exactly one entry, built from rows 45 to 57 of column 4.
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 = new NRIOnSec112and115JSon();
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls = new List<NRIOnSec112and115JSon.Nrionsec112and115dtlsJson>();
            Nrionsec112and115dtlsJson = new NRIOnSec112and115JSon.Nrionsec112and115dtlsJson();
            // A truly empty row-45 cell gives the default code "21ciii". Text made only of spaces
            // is not equal to "", so it goes to the else branch and is trimmed to "".
            if (Operators.CompareString(sprLTCG_Sheet1.Cells[45, iRow].Text, "", false) == 0)
            {
                Nrionsec112and115dtlsJson.SectionCode = "21ciii";
            }
            else
            {
                Nrionsec112and115dtlsJson.SectionCode = Strings.Trim(sprLTCG_Sheet1.Cells[45, iRow].Text);
            }

            Nrionsec112and115dtlsJson.FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[47, iRow].Value)));
            Nrionsec112and115dtlsJson.FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[48, iRow].Value)));
            Nrionsec112and115dtlsJson.FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[49, iRow].Value)));
            Nrionsec112and115dtlsJson.FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[50, iRow].Value)));
            Nrionsec112and115dtlsJson.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[51, iRow].Value)));
            Nrionsec112and115dtlsJson.DeductSec48 = new Deductsec485();
            Nrionsec112and115dtlsJson.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[53, iRow].Value)));
            Nrionsec112and115dtlsJson.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[54, iRow].Value)));
            Nrionsec112and115dtlsJson.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[55, iRow].Value)));
            Nrionsec112and115dtlsJson.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[56, iRow].Value)));
            Nrionsec112and115dtlsJson.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[57, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls.Add(Nrionsec112and115dtlsJson);
            // Only CapgainonAssets is sent for the NRI 112A sale, from row 74.
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A = new NRISaleOfEquityShareUs112AJSon();
            ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[74, iRow].Value)));
            // The block for other long-term assets uses rows 77 to 89, with the same consideration
            // and deduction layout as the other asset blocks.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA = new SaleofAssetNAJSon();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[77, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[78, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[79, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[80, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[81, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48 = new Deductsec486();
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[83, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[84, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[85, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[86, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[87, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54 = new ExemptionOrDednUs54JSon();
            ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exter;
            short I1;
            // The exemption details are built only when row 95 of column 4 is non-zero. In that
            // case every row of dtLTCG_9dDed is copied with no property filter, and the codes are
            // trimmed.
            if (Conversion.Val(sprLTCG_Sheet1.Cells[95, iRow].Value) != 0d)
            {
                ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = new List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>();
                var loopTo11 = (short)(dtLTCG_9dDed.Rows.Count - 1);
                // I1 is a short and is incremented with unchecked, so the counter wraps instead of
                // throwing if it passes the short range.
                for (I1 = 0; I1 <= loopTo11; I1 = unchecked((short)(I1 + 1)))
                {
                    exter = new ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson();
                    exter.ExemptionSecCode = Strings.Trim(dtLTCG_9dDed.Rows[I1]["col1"].ToString());
                    exter.ExemptionAmount = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_9dDed.Rows[I1]["col2"].ToString())));
                    ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls.Add(exter);
                }
            }

            // The exemption grand total and the resulting gain come from rows 88 and 89 and are
            // not derived from the details.
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[88, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[89, iRow].Value)));
            // A null text becomes "", so a blank cell reaches the default branch.
            switch (sprLTCG_Sheet1.Cells[90, iRow].Text ?? "")
            {
                case "Yes":
                    {
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "Y";
                        break;
                    }

                // Unlike the short-term flag, an upper-case "NO" is accepted here as well; "Yes"
                // must still match exactly.
                case "NO":
                case "No":
                    {
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "N";
                        break;
                    }

                default:
                    {
                        // Any other text, blank included, gives "X".
                        ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag = "X";
                        break;
                    }
            }

            // UnutilizedCg for long-term gains is set only when dtLTCG_DeemedInc has rows, and it
            // is then filled with every row in table order.
            if (dtLTCG_DeemedInc.Rows.Count > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg = new UnutilizedCgJson();
                ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls = new List<UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson>();
                var loopTo12 = (short)(dtLTCG_DeemedInc.Rows.Count - 1);
                for (I1 = 0; I1 <= loopTo12; I1 = unchecked((short)(I1 + 1)))
                {
                    var PrvYrInWhichAsstTrnsfrd = new UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson();
                    PrvYrInWhichAsstTrnsfrd.PrvYrInWhichAsstTrnsfrd = dtLTCG_DeemedInc.Rows[I1]["col1"].ToString();
                    PrvYrInWhichAsstTrnsfrd.SectionClmd = Strings.Trim(dtLTCG_DeemedInc.Rows[I1]["col2"].ToString());
                    PrvYrInWhichAsstTrnsfrd.YrInWhichAssetAcq = dtLTCG_DeemedInc.Rows[I1]["col3"].ToString();
                    PrvYrInWhichAsstTrnsfrd.AmtUtilized = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[I1]["col4"].ToString())));
                    PrvYrInWhichAsstTrnsfrd.AmtUnutilized = Conversions.ToLong(Math.Round(Conversion.Val(dtLTCG_DeemedInc.Rows[I1]["col5"].ToString())));
                    ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls.Add(PrvYrInWhichAsstTrnsfrd);
                }
            }

            // Rows 92 to 97 supply the deemed long-term and pass-through amounts.
            ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[92, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[93, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[94, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[95, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[96, iRow].Value)));
            ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprLTCG_Sheet1.Cells[97, iRow].Value)));
            // The long-term DTAA rows come from sprDeduct9_Sheet1, using the same column layout as
            // the short-term DTAA grid.
            if (sprDeduct9_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA = new NRICgDTAAJson();
                ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls = new List<NRICgDTAAJson.NRIDTAADtlsJson>();
                {
                    var loopTo14 = sprDeduct9_Sheet1.NonEmptyRowCount - 1;
                    for (I = 0; I <= loopTo14; I++)
                    {
                        var NRIDTAADtls1 = new NRICgDTAAJson.NRIDTAADtlsJson();
                        NRIDTAADtls1.DTAAamt = Conversions.ToLong(Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[I, 0].Value)));
                        // Unlike the short-term grid, ItemNoincl, DTAAarticle and SecITAct are
                        // taken untrimmed here, so leading and trailing spaces reach the output.
                        NRIDTAADtls1.ItemNoincl = sprDeduct9_Sheet1.Cells[I, 1].Text;
                        NRIDTAADtls1.CountryName = Strings.Trim(sprDeduct9_Sheet1.Cells[I, 2].Text);
                        NRIDTAADtls1.CountryCodeExcludingIndia = Strings.Trim(sprDeduct9_Sheet1.Cells[I, 3].Text);
                        NRIDTAADtls1.DTAAarticle = sprDeduct9_Sheet1.Cells[I, 4].Text;
                        NRIDTAADtls1.RateAsPerTreaty = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[I, 5].Value), 2);
                        NRIDTAADtls1.TaxRescertifiedFlag = Strings.Left(sprDeduct9_Sheet1.Cells[I, 6].Text, 1);
                        NRIDTAADtls1.SecITAct = sprDeduct9_Sheet1.Cells[I, 7].Text;
                        NRIDTAADtls1.RateAsPerITAct = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[I, 8].Value), 2);
                        NRIDTAADtls1.ApplicableRate = (float)Math.Round(Conversion.Val(sprDeduct9_Sheet1.Cells[I, 9].Value), 2);
                        ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Add(NRIDTAADtls1);
                    }
                }
            }

            // The long-term totals come from text boxes and are rounded once to whole numbers.
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text)));
            ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalAmtTaxUsDTAALtcg.Text)));
            ITR6.ScheduleCG.LongTermCapGain.TotalLTCG = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalLTCG.Text)));
            // The schedule-wide totals are also taken from text boxes as displayed.
            ITR6.ScheduleCG.SumOfCGIncm = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalCG.Text)));
            ITR6.ScheduleCG.IncmFromVDATrnsf = Conversions.ToLong(Math.Round(Conversion.Val(txtCGC2.Text)));
            ITR6.ScheduleCG.IncChargeableHeadCapGain = Conversions.ToLong(Math.Round(Conversion.Val(txtCGC3.Text)));
            // DeducClaimInfo is always created, but each of its four lists is created only when
            // its grid has rows.
            ITR6.ScheduleCG.DeducClaimInfo = new ScheduleCGJSon.DeducClaimInfoJSon();
            // Each row of the 54D grid is one claim, with date, cost, date, deposit, deducted
            // amount, deposit date, account and IFSC in columns 0 to 7.
            if (sprCGDeduction54D_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson>();
                var loopTo15 = sprCGDeduction54D_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo15; I++)
                {
                    var DeducClaimDtlsUs54DJson = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54DJson();
                    // IsDate guards the conversion, so bad date text here does not throw, unlike
                    // the land-sale dates.
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[I, 0].Text))
                    {
                        DeducClaimDtlsUs54DJson.DateofAcquisition = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        // An invalid or blank acquisition date is sent as "", while the other date
                        // fields in the row are simply left unassigned when invalid.
                        DeducClaimDtlsUs54DJson.DateofAcquisition = "";
                    }

                    // Amounts other than AmtDeducted are assigned only when non-zero, so a zero
                    // cost leaves the field at its default.
                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[I, 1].Value) != 0d)
                    {
                        DeducClaimDtlsUs54DJson.CostofNewLandBuilding = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[I, 1].Value)));
                    }

                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[I, 2].Text))
                    {
                        DeducClaimDtlsUs54DJson.DateofPurchase = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[I, 2].Text).ToString("yyyy-MM-dd");
                    }

                    if (Conversion.Val(sprCGDeduction54D_Sheet1.Cells[I, 3].Value) != 0d)
                    {
                        DeducClaimDtlsUs54DJson.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[I, 3].Value)));
                    }

                    // AmtDeducted is always assigned, and it becomes 0 when the cell is blank.
                    DeducClaimDtlsUs54DJson.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54D_Sheet1.Cells[I, 4].Value)));
                    if (Information.IsDate(sprCGDeduction54D_Sheet1.Cells[I, 5].Text))
                    {
                        DeducClaimDtlsUs54DJson.DepositDate = Conversions.ToDate(sprCGDeduction54D_Sheet1.Cells[I, 5].Text).ToString("yyyy-MM-dd");
                    }

                    // The account number and IFSC are copied as raw text, without trimming.
                    DeducClaimDtlsUs54DJson.AccountNo = sprCGDeduction54D_Sheet1.Cells[I, 6].Text;
                    DeducClaimDtlsUs54DJson.IFSC = sprCGDeduction54D_Sheet1.Cells[I, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54D.Add(DeducClaimDtlsUs54DJson);
                }
            }

            // The 54EC grid has only four columns: transfer date, amount invested, investment date
            // and amount deducted.
            if (sprCGDeduction54EC_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson>();
                var loopTo16 = sprCGDeduction54EC_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo16; I++)
                {
                    var DeducClaimDtlsUs54ECJson = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54ECJson();
                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[I, 0].Text))
                    {
                        DeducClaimDtlsUs54ECJson.DateofTransfer = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        // An unparsable transfer date becomes "", while an unparsable investment
                        // date leaves DateofInvestment unassigned.
                        DeducClaimDtlsUs54ECJson.DateofTransfer = "";
                    }

                    if (Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[I, 1].Value) != 0d)
                    {
                        DeducClaimDtlsUs54ECJson.AmtInvested = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[I, 1].Value)));
                    }

                    if (Information.IsDate(sprCGDeduction54EC_Sheet1.Cells[I, 2].Text))
                    {
                        DeducClaimDtlsUs54ECJson.DateofInvestment = Conversions.ToDate(sprCGDeduction54EC_Sheet1.Cells[I, 2].Text).ToString("yyyy-MM-dd");
                    }

                    // As in the other grids, AmtDeducted is written even when it is zero.
                    DeducClaimDtlsUs54ECJson.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54EC_Sheet1.Cells[I, 3].Value)));
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54EC.Add(DeducClaimDtlsUs54ECJson);
                }
            }

            // The 54G grid uses the same eight-column layout as 54D, with the transfer date in
            // column 0.
            if (sprCGDeduction54G_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson>();
                var loopTo17 = sprCGDeduction54G_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo17; I++)
                {
                    var DeducClaimDtlsUs54GJson = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GJson();
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[I, 0].Text))
                    {
                        DeducClaimDtlsUs54GJson.DateofTransfer = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeducClaimDtlsUs54GJson.DateofTransfer = "";
                    }

                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[I, 1].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GJson.CostofNewAsset = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[I, 1].Value)));
                    }

                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[I, 2].Text))
                    {
                        DeducClaimDtlsUs54GJson.DateofPurchase = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[I, 2].Text).ToString("yyyy-MM-dd");
                    }

                    // The deposit amount is written only when non-zero.
                    if (Conversion.Val(sprCGDeduction54G_Sheet1.Cells[I, 3].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GJson.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[I, 3].Value)));
                    }

                    DeducClaimDtlsUs54GJson.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54G_Sheet1.Cells[I, 4].Value)));
                    if (Information.IsDate(sprCGDeduction54G_Sheet1.Cells[I, 5].Text))
                    {
                        DeducClaimDtlsUs54GJson.DepositDate = Conversions.ToDate(sprCGDeduction54G_Sheet1.Cells[I, 5].Text).ToString("yyyy-MM-dd");
                    }

                    // Account and IFSC text are copied unchanged.
                    DeducClaimDtlsUs54GJson.AccountNo = sprCGDeduction54G_Sheet1.Cells[I, 6].Text;
                    DeducClaimDtlsUs54GJson.IFSC = sprCGDeduction54G_Sheet1.Cells[I, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54G.Add(DeducClaimDtlsUs54GJson);
                }
            }

            // The 54GA grid repeats the 54G layout and the same rules for dates and amounts.
            if (sprCGDeduction54GA_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA = new List<ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson>();
                var loopTo18 = sprCGDeduction54GA_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo18; I++)
                {
                    var DeducClaimDtlsUs54GAJson = new ScheduleCGJSon.DeducClaimInfoJSon.DeducClaimDtlsUs54GAJson();
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[I, 0].Text))
                    {
                        DeducClaimDtlsUs54GAJson.DateofTransfer = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[I, 0].Text).ToString("yyyy-MM-dd");
                    }
                    else
                    {
                        DeducClaimDtlsUs54GAJson.DateofTransfer = "";
                    }

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[I, 1].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GAJson.CostofNewAsset = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[I, 1].Value)));
                    }

                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[I, 2].Text))
                    {
                        DeducClaimDtlsUs54GAJson.DateofPurchase = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[I, 2].Text).ToString("yyyy-MM-dd");
                    }

                    if (Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[I, 3].Value) != 0d)
                    {
                        DeducClaimDtlsUs54GAJson.AmtDeposited = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[I, 3].Value)));
                    }

                    DeducClaimDtlsUs54GAJson.AmtDeducted = Conversions.ToLong(Math.Round(Conversion.Val(sprCGDeduction54GA_Sheet1.Cells[I, 4].Value)));
                    if (Information.IsDate(sprCGDeduction54GA_Sheet1.Cells[I, 5].Text))
                    {
                        DeducClaimDtlsUs54GAJson.DepositDate = Conversions.ToDate(sprCGDeduction54GA_Sheet1.Cells[I, 5].Text).ToString("yyyy-MM-dd");
                    }

                    DeducClaimDtlsUs54GAJson.AccountNo = sprCGDeduction54GA_Sheet1.Cells[I, 6].Text;
                    DeducClaimDtlsUs54GAJson.IFSC = sprCGDeduction54GA_Sheet1.Cells[I, 7].Text;
                    ITR6.ScheduleCG.DeducClaimInfo.DeducClaimDtlsUs54GA.Add(DeducClaimDtlsUs54GAJson);
                }
            }

            // The total claimed comes from a text box, not from summing the rows above.
            ITR6.ScheduleCG.DeducClaimInfo.TotDeductClaim = Conversions.ToLong(Math.Round(Conversion.Val(txtTotalDeductClaim.Text)));
            // The loss set-off matrix is read from fixed cells of sprCGSetOffLOsses_Sheet1. Column
            // 2 is current-year income, columns 3 to 6 are the short-term set-off columns, columns
            // 7 to 9 the long-term ones, and column 10 the result.
            ITR6.ScheduleCG.CurrYrLosses = new CurrYrLossesJSon();
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff = new Inlosssetoff();
            // Row 0 fills InLossSetOff from columns 3 to 9 only; it has no income or result cell.
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLossSetOff.LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[0, 9].Value)));
            // Row 1 reads columns 4 to 6 and skips column 3, which is the same bucket as the row
            // itself; it also reads no long-term set-off columns.
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per = new Instcg15per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg15Per.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[1, 10].Value)));
            // Row 2 skips column 4, its own bucket, and reads the other short-term columns.
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per = new Instcg30per();
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcg30Per.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[2, 10].Value)));
            // Row 3 skips column 5.
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate = new Instcgapprate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgAppRate.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[3, 10].Value)));
            // Row 4 skips column 6.
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate = new Instcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InStcgDTAARate.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[4, 10].Value)));
            // Row 5, the first long-term row, reads all four short-term columns and the long-term
            // columns other than its own column 7.
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per = new Inltcg10per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 9].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg10Per.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[5, 10].Value)));
            // Row 6 skips column 8 and reads columns 7 and 9.
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per = new Inltcg20per();
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 9].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcg20Per.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[6, 10].Value)));
            // Row 7 skips column 9 and reads columns 7 and 8.
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate = new Inltcgdtaarate();
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYearIncome = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 2].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.InLtcgDTAARate.CurrYrCapGain = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[7, 10].Value)));
            // Row 8 holds the totals for set-off columns 3 to 9.
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff = new Totlosssetoff();
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.TotLossSetOff.LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[8, 9].Value)));
            // Row 9 holds the losses left after set-off, in the same columns 3 to 9.
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff = new Lossremainsetoff();
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff15Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 3].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoff30Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 4].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffAppRate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 5].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.StclSetoffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 6].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff10Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 7].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOff20Per = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 8].Value)));
            ITR6.ScheduleCG.CurrYrLosses.LossRemainSetOff.LtclSetOffDTAARate = Conversions.ToLong(Math.Round(Conversion.Val(sprCGSetOffLOsses_Sheet1.Cells[9, 9].Value)));
            // The accrual grid sprSetOffCY_Sheet1 has one row per category and five amount
            // columns, 1 to 5, mapped in order to the five DateRange fields; column 0 is not read.
            ITR6.ScheduleCG.AccruOrRecOfCG = new AccruOrRecOfCGJSon();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per = new Shorttermunder15per();
            // Each category gets its own DateRange type (Daterange, Daterange1 and so on), even
            // though all of them carry the same five fields.
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange = new Daterange();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder15Per.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[0, 5].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per = new Shorttermunder30per();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange = new Daterange1();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnder30Per.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[1, 5].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate = new Shorttermunderapprate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange = new Daterange2();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderAppRate.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[2, 5].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate = new Shorttermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange = new Daterange3();
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.ShortTermUnderDTAARate.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[3, 5].Value)));
            // Rows 4 to 6 hold the long-term categories, in the same column layout as rows 0 to 3.
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per = new Longtermunder10per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange = new Daterange4();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder10Per.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[4, 5].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per = new Longtermunder20per();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange = new Daterange5();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnder20Per.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[5, 5].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate = new Longtermunderdtaarate();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange = new Daterange6();
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.LongTermUnderDTAARate.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[6, 5].Value)));
            // Row 7 is the last accrual row and fills the VDA transfer category.
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per = new VDATrnsfGainsUnder30Per();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange = new Daterange7();
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Upto15Of6 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 1].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of6To15Of9 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 2].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of9To15Of12 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 3].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of12To15Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 4].Value)));
            ITR6.ScheduleCG.AccruOrRecOfCG.VDATrnsfGainsUnder30Per.DateRange.Up16Of3To31Of3 = Conversions.ToLong(Math.Round(Conversion.Val(sprSetOffCY_Sheet1.Cells[7, 5].Value)));
            // Schedule112A is always created; its detail list exists only when sprCG112A_Sheet1
            // has non-empty rows.
            ITR6.Schedule112A = new Schedule112AJSon();
            if (sprCG112A_Sheet1.NonEmptyRowCount > 0)
            {
                // Each grid row is one share or unit holding, with fields in columns 0 to 13.
                ITR6.Schedule112A.Schedule112ADtls = new List<Schedule112ADtlsJSon>();
                var loopTo19 = sprCG112A_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo19; I++)
                {
                    var Schedule112ADtlsJSon = new Schedule112ADtlsJSon();
                    // ShareOnOrBefore takes the cell's Value converted to string, not its
                    // displayed Text.
                    Schedule112ADtlsJSon.ShareOnOrBefore = Conversions.ToString(sprCG112A_Sheet1.Cells[I, 0].Value);
                    Schedule112ADtlsJSon.ISINCode = sprCG112A_Sheet1.Cells[I, 1].Text;
                    Schedule112ADtlsJSon.ShareUnitName = sprCG112A_Sheet1.Cells[I, 2].Text;
                    // For rows whose column 0 value is exactly "AE", in a binary comparison, the
                    // unit count and the per-unit price are left unassigned.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG112A_Sheet1.Cells[I, 0].Value, "AE", false))
                    {
                        Schedule112ADtlsJSon.NumSharesUnits = Conversion.Val(sprCG112A_Sheet1.Cells[I, 3].Value);
                        Schedule112ADtlsJSon.SalePricePerShareUnit = Conversion.Val(sprCG112A_Sheet1.Cells[I, 4].Value);
                    }

                    // Whole-value totals are rounded to long, while AcquisitionCost,
                    // FairMktValuePerShareunit and ExpExclCnctTransfer keep Val's unrounded
                    // double.
                    Schedule112ADtlsJSon.TotSaleValue = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 5].Value)));
                    Schedule112ADtlsJSon.CostAcqWithoutIndx = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 6].Value)));
                    Schedule112ADtlsJSon.AcquisitionCost = Conversion.Val(sprCG112A_Sheet1.Cells[I, 7].Value);
                    Schedule112ADtlsJSon.LTCGBeforelower6and11 = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 8].Value)));
                    Schedule112ADtlsJSon.FairMktValuePerShareunit = Conversion.Val(sprCG112A_Sheet1.Cells[I, 9].Value);
                    Schedule112ADtlsJSon.TotFairMktValueCapAst = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 10].Value)));
                    Schedule112ADtlsJSon.ExpExclCnctTransfer = Conversion.Val(sprCG112A_Sheet1.Cells[I, 11].Value);
                    Schedule112ADtlsJSon.TotalDeductions = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 12].Value)));
                    Schedule112ADtlsJSon.Balance = Conversions.ToLong(Math.Round(Conversion.Val(sprCG112A_Sheet1.Cells[I, 13].Value)));
                    ITR6.Schedule112A.Schedule112ADtls.Add(Schedule112ADtlsJSon);
                }
            }

            // The schedule totals come from text boxes, rounded to whole numbers, and are not
            // summed from the rows above.
            ITR6.Schedule112A.SaleValue112A = Conversions.ToLong(Math.Round(Conversion.Val(txtSaleValue112A.Text)));
            ITR6.Schedule112A.CostAcqWithoutIndx112A = Conversions.ToLong(Math.Round(Conversion.Val(txtCostAcqWithoutIndx112A.Text)));
            ITR6.Schedule112A.AcquisitionCost112A = Conversions.ToLong(Math.Round(Conversion.Val(txtAcquisitionCost112A.Text)));
            ITR6.Schedule112A.LTCGBeforelowerB1B2112A = Conversions.ToLong(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2112A.Text)));
            ITR6.Schedule112A.FairMktValueCapAst112A = Conversions.ToLong(Math.Round(Conversion.Val(txtFairMktValueCapAst112A.Text)));
            ITR6.Schedule112A.ExpExclCnctTransfer112A = Conversions.ToLong(Math.Round(Conversion.Val(txtExpExclCnctTransfer112A.Text)));
            ITR6.Schedule112A.Deductions112A = Conversions.ToLong(Math.Round(Conversion.Val(txtDeductions112A.Text)));
            ITR6.Schedule112A.Balance112A = Conversions.ToLong(Math.Round(Conversion.Val(txtBalance112A.Text)));
            // Schedule115AD follows exactly the same grid layout and rules as Schedule112A,
            // reading sprCG115AD_Sheet1.
            ITR6.Schedule115AD = new Schedule115ADJSon();
            if (sprCG115AD_Sheet1.NonEmptyRowCount > 0)
            {
                ITR6.Schedule115AD.Schedule115ADDtls = new List<Schedule115ADDtlsJSon>();
                var loopTo20 = sprCG115AD_Sheet1.NonEmptyRowCount - 1;
                for (I = 0; I <= loopTo20; I++)
                {
                    var Schedule115ADDtlsJSon = new Schedule115ADDtlsJSon();
                    Schedule115ADDtlsJSon.ShareOnOrBefore = Conversions.ToString(sprCG115AD_Sheet1.Cells[I, 0].Value);
                    Schedule115ADDtlsJSon.ISINCode = sprCG115AD_Sheet1.Cells[I, 1].Text;
                    Schedule115ADDtlsJSon.ShareUnitName = sprCG115AD_Sheet1.Cells[I, 2].Text;
                    // The same "AE" check leaves the unit count and price unassigned for those
                    // rows.
                    if (Operators.ConditionalCompareObjectNotEqual(sprCG115AD_Sheet1.Cells[I, 0].Value, "AE", false))
                    {
                        Schedule115ADDtlsJSon.NumSharesUnits = Conversion.Val(sprCG115AD_Sheet1.Cells[I, 3].Value);
                        Schedule115ADDtlsJSon.SalePricePerShareUnit = Conversion.Val(sprCG115AD_Sheet1.Cells[I, 4].Value);
                    }

                    Schedule115ADDtlsJSon.TotSaleValue = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 5].Value)));
                    Schedule115ADDtlsJSon.CostAcqWithoutIndx = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 6].Value)));
                    // AcquisitionCost stays an unrounded double here too, matching the 112A rows.
                    Schedule115ADDtlsJSon.AcquisitionCost = Conversion.Val(sprCG115AD_Sheet1.Cells[I, 7].Value);
                    Schedule115ADDtlsJSon.LTCGBeforelower6and11 = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 8].Value)));
                    Schedule115ADDtlsJSon.FairMktValuePerShareunit = Conversion.Val(sprCG115AD_Sheet1.Cells[I, 9].Value);
                    Schedule115ADDtlsJSon.TotFairMktValueCapAst = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 10].Value)));
                    Schedule115ADDtlsJSon.ExpExclCnctTransfer = Conversion.Val(sprCG115AD_Sheet1.Cells[I, 11].Value);
                    Schedule115ADDtlsJSon.TotalDeductions = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 12].Value)));
                    Schedule115ADDtlsJSon.Balance = Conversions.ToLong(Math.Round(Conversion.Val(sprCG115AD_Sheet1.Cells[I, 13].Value)));
                    ITR6.Schedule115AD.Schedule115ADDtls.Add(Schedule115ADDtlsJSon);
                }
            }

            // The totals for 115AD are read from their own text boxes and rounded once, which
            // completes the build.
            ITR6.Schedule115AD.SaleValue115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtSaleValue115AD.Text)));
            ITR6.Schedule115AD.CostAcqWithoutIndx115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtCostAcqWithoutIndx115AD.Text)));
            ITR6.Schedule115AD.AcquisitionCost115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtAcquisitionCost115AD.Text)));
            ITR6.Schedule115AD.LTCGBeforelowerB1B2115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtLTCGBeforelowerB1B2115AD.Text)));
            ITR6.Schedule115AD.FairMktValueCapAst115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtFairMktValueCapAst115AD.Text)));
            ITR6.Schedule115AD.ExpExclCnctTransfer115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtExpExclCnctTransfer115AD.Text)));
            ITR6.Schedule115AD.Deductions115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtDeductions115AD.Text)));
            ITR6.Schedule115AD.Balance115AD = Conversions.ToLong(Math.Round(Conversion.Val(txtBalance115AD.Text)));
        }
    }
}
