/*
 * Copies the short-term capital gains part of an ITR-6 JSON object into this form's spread sheets,
 * text boxes and detail DataTables. Each land or building sale fills its own column of
 * sprSTCGLand, starting at column 4. Nested exemption and buyer lists become rows in
 * dtSTCG_LandDed and dtSTCG_Land, tied to that column by a sale number. Slump-sale, equity/MF,
 * NRI, other-asset, deemed-gain and pass-through values all go into the single column 4 of
 * sprSTCG, and DTAA entries fill sprSTCG4 from row 0. The counter i is not declared in the method,
 * so it is a class member that the loops here reset and advance, and its value stays in it
 * afterwards.
 */
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using Newtonsoft.Json.Linq;
using Syncfusion.DocIO.DLS;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR6_24 : Form
    {

        /// <summary>
        /// Reads the ITR6 object through the ref parameter without assigning to it. Cells and
        /// DataTables are only written or appended to, never cleared first, so values already in
        /// the sheet or tables stay unless a cell below overwrites them.
        /// </summary>
        private void ImportSTCGFor23(ref BriteRex.API21.ITR6_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // num is the fixed sprSTCG column for every single-valued entry below. Cell [57, 4]
            // further down uses the literal 4 for the same column.
            int num = 4;
            // When ScheduleCG is null nothing happens at all. When only ShortTermCapGain is null,
            // just the two handler calls at the end run.
            if (ITR6.ScheduleCG is not null)
            {
                if (ITR6.ScheduleCG.ShortTermCapGain is not null)
                {
                    // The land loop runs only when both the container and its detail list are
                    // non-null. An empty list writes nothing and leaves i at 4.
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild is not null && ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls is not null)
                    {
                        // The first sale goes to column 4, the second to column 5, and so on.
                        i = 4;
                        foreach (var saleofLandBuildDtls in ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // The sheet gains one column as soon as i reaches ColumnCount, and
                            // SprLandWidth is then applied to it. For example, with ColumnCount 5,
                            // the second sale (i = 5) raises it to 6 before its cells are written.
                            if (i >= sprSTCGLand_Sheet1.ColumnCount)
                            {
                                // Both locals refer to the same sheet, so the net effect is
                                // ColumnCount + 1. The checked context throws OverflowException
                                // rather than wrapping.
                                SheetView argvSpread = sprSTCGLand_Sheet1;
                                SheetView withEventsField_vSpread = argvSpread;
                                argvSpread.ColumnCount = checked(withEventsField_vSpread.ColumnCount + 1);
                                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                            }

                            sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(saleofLandBuildDtls.FullConsideration);
                            sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(saleofLandBuildDtls.PropertyValuation);
                            sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(saleofLandBuildDtls.FullConsideration50C);
                            sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(saleofLandBuildDtls.AquisitCost);
                            sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(saleofLandBuildDtls.ImproveCost);
                            sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(saleofLandBuildDtls.ExpOnTrans);
                            sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(saleofLandBuildDtls.Balance);
                            // A date is written only when it is present and parses as a date, and
                            // it is shown as dd/MM/yyyy. Otherwise cell 14 or 15 keeps whatever
                            // text it had.
                            if (!Information.IsNothing(saleofLandBuildDtls.DateofPurchase) && Information.IsDate(saleofLandBuildDtls.DateofPurchase))
                                sprSTCGLand_Sheet1.Cells[14, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                            if (!Information.IsNothing(saleofLandBuildDtls.DateofSale) && Information.IsDate(saleofLandBuildDtls.DateofSale))
                                sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(saleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                            if (saleofLandBuildDtls.ExemptionOrDednUs54 is not null)
                            {
                                if (saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                                {
                                    foreach (var exemptionOrDednUs54Dtls in saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        // Each exemption entry becomes one row. Its Description
                                        // comes from the Tag of row 11 in this sale's column. Col1
                                        // is the 1-based sale number i - 3, so column 4 gives 1
                                        // and column 5 gives 2, which ties the rows back to their
                                        // column.
                                        DataRow row = dtSTCG_LandDed.NewRow();
                                        row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        row["AY"] = TPITRMod1.strAY;
                                        row["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Tag);
                                        row["Col1"] = checked(i - 3);
                                        row["Col2"] = exemptionOrDednUs54Dtls.ExemptionSecCode;
                                        row["Col3"] = exemptionOrDednUs54Dtls.ExemptionAmount;
                                        row["ITRType"] = "ITR-6";
                                        dtSTCG_LandDed.Rows.Add(row);
                                    }
                                }

                                // The grand total is written whenever ExemptionOrDednUs54 exists,
                                // even when its detail list is null.
                                sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(saleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }

                            sprSTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(saleofLandBuildDtls.CapgainonAssets);
                            if (saleofLandBuildDtls.TrnsfImmblPrprty is not null && saleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls is not null)
                            {
                                foreach (var trnsfImmblPrprtyDtls in saleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    // Each buyer entry becomes a dtSTCG_Land row with the same
                                    // sale number in Col1 and a Description from the Tag of row
                                    // 13. Col9 holds the StateCode passed through DecodeState
                                    // rather than the raw code.
                                    DataRow row1 = dtSTCG_Land.NewRow();
                                    row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row1["AY"] = TPITRMod1.strAY;
                                    row1["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, i].Tag);
                                    row1["Col1"] = checked(i - 3);
                                    row1["Col2"] = trnsfImmblPrprtyDtls.NameOfBuyer;
                                    row1["Col3"] = trnsfImmblPrprtyDtls.PANofBuyer;
                                    row1["Col4"] = trnsfImmblPrprtyDtls.AaadhaarOfBuyer;
                                    row1["Col5"] = trnsfImmblPrprtyDtls.PercentageShare;
                                    row1["Col6"] = trnsfImmblPrprtyDtls.Amount;
                                    row1["Col7"] = trnsfImmblPrprtyDtls.AddressOfProperty;
                                    row1["Col8"] = trnsfImmblPrprtyDtls.PinCode;
                                    row1["Col9"] = TPITRMod1.DecodeState(trnsfImmblPrprtyDtls.StateCode);
                                    row1["ITRType"] = "ITR-6";
                                    dtSTCG_Land.Rows.Add(row1);
                                }
                            }

                            // i advances only after both nested loops, because those loops use the
                            // current i for their column Tags and sale numbers.
                            checked { i += 1; }
                        }
                    }

                    // A dtSTCG_2a row is added only when FullConsideration is not Nothing. The
                    // three cell writes that follow run either way.
                    if (!Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration))
                    {
                        DataRow row2 = dtSTCG_2a.NewRow();
                        row2["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        row2["AY"] = TPITRMod1.strAY;
                        // The description comes from the Tag of sprSTCG cell [1, 2], not from
                        // column num.
                        row2["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
                        row2["Col1"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                        row2["Col2"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
                        row2["ITRType"] = "ITR-6";
                        dtSTCG_2a.Rows.Add(row2);
                    }

                    sprSTCG_Sheet1.Cells[1, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    sprSTCG_Sheet1.Cells[2, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
                    if (ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT is not null)
                    {
                        // Every entry writes to the same cells of column num. When the list holds
                        // several entries, the sheet ends up showing the values of the last one.
                        foreach (var equityMFonSTTJSon in ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            string mFSectionCode = equityMFonSTTJSon.MFSectionCode;
                            // CompareString with false is a case-sensitive binary comparison, so
                            // only the exact codes "1A" and "5AD1biip" get labels. Any other code,
                            // including null, clears row 4.
                            if (Operators.CompareString(mFSectionCode, "1A", false) == 0)
                            {
                                sprSTCG_Sheet1.Cells[4, num].Text = "111A (For Others)";
                            }
                            else if (Operators.CompareString(mFSectionCode, "5AD1biip", false) == 0)
                            {
                                sprSTCG_Sheet1.Cells[4, num].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                            }
                            else
                            {
                                sprSTCG_Sheet1.Cells[4, num].Text = "";
                            }

                            // When the detail object is null, rows 5 to 13 keep their previous
                            // text. When only DeductSec48 is null, rows 7 to 10 keep theirs.
                            if (equityMFonSTTJSon.EquityMFonSTTDtls is not null)
                            {
                                sprSTCG_Sheet1.Cells[5, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.FullConsideration);
                                if (equityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48 is not null)
                                {
                                    sprSTCG_Sheet1.Cells[7, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[8, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[9, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[10, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }

                                sprSTCG_Sheet1.Cells[11, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[12, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[13, num].Text = Conversions.ToString(equityMFonSTTJSon.EquityMFonSTTDtls.CapgainonAssets);
                            }
                        }
                    }

                    if (ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl is not null)
                    {
                        // Rows 15 and 16 hold the NRI amounts with and without STT paid. They are
                        // written only when NRITransacSec48Dtl is present.
                        sprSTCG_Sheet1.Cells[15, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[16, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }

                    if (ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD is not null)
                    {
                        // Rows 19 to 31 follow the same layout as the other-assets block further
                        // down: consideration parts, then deductions, balance, loss and gain.
                        sprSTCG_Sheet1.Cells[19, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[20, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[21, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[22, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[23, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                        if (ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 is not null)
                        {
                            sprSTCG_Sheet1.Cells[25, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[26, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[27, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[28, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[29, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[30, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[31, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                    }

                    // row3 is reused by both the other-assets exemption loop and the deemed-gain
                    // loop below.
                    DataRow row3;
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets is not null)
                    {
                        // Rows 34 to 49 are filled only when SaleOnOtherAssets is present.
                        sprSTCG_Sheet1.Cells[34, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[35, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[36, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[37, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[38, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                        if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 is not null)
                        {
                            sprSTCG_Sheet1.Cells[40, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[41, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[42, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[43, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[44, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[45, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[46, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                        if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 is not null)
                        {
                            if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                            {
                                i = 0;
                                foreach (var exemptionOrDednUs54Dtls in ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    // Each exemption entry for other assets becomes a dtSTCG_6FDed
                                    // row. Its Description is the Tag of cell [47, num], and this
                                    // table has no sale-number column.
                                    row3 = dtSTCG_6FDed.NewRow();
                                    row3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row3["AY"] = TPITRMod1.strAY;
                                    row3["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[47, num].Tag);
                                    row3["Col1"] = exemptionOrDednUs54Dtls.ExemptionSecCode;
                                    row3["Col2"] = exemptionOrDednUs54Dtls.ExemptionAmount;
                                    row3["ITRType"] = "ITR-6";
                                    dtSTCG_6FDed.Rows.Add(row3);
                                    checked { i += 1; }
                                }
                            }

                            // As in the land block, the total is written whenever the exemption
                            // object exists, regardless of its detail list.
                            sprSTCG_Sheet1.Cells[47, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        sprSTCG_Sheet1.Cells[48, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                        // The flag is read only inside the other-assets block. "Y" shows as Yes,
                        // "N" as No, and anything else, including null, as an empty cell.
                        string unutilizedStcgFlag = ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag;
                        if (Operators.CompareString(unutilizedStcgFlag, "Y", false) == 0)
                            sprSTCG_Sheet1.Cells[49, num].Text = "Yes";
                        else if (Operators.CompareString(unutilizedStcgFlag, "N", false) == 0)
                            sprSTCG_Sheet1.Cells[49, num].Text = "No";
                        else
                            sprSTCG_Sheet1.Cells[49, num].Text = "";
                    }

                    // Each previous-year entry becomes a dtSTCG_DeemedCG row with the transfer
                    // year, section claimed, acquisition year and the utilized and unutilized
                    // amounts.
                    if (ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg is not null && ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls is not null)
                    {
                        i = 0;
                        foreach (var unutilizedCgPrvYrDtl in ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            row3 = dtSTCG_DeemedCG.NewRow();
                            row3["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row3["AY"] = TPITRMod1.strAY;
                            row3["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, num].Tag);
                            row3["Col1"] = unutilizedCgPrvYrDtl.PrvYrInWhichAsstTrnsfrd;
                            row3["Col2"] = unutilizedCgPrvYrDtl.SectionClmd;
                            row3["Col3"] = unutilizedCgPrvYrDtl.YrInWhichAssetAcq;
                            row3["Col4"] = unutilizedCgPrvYrDtl.AmtUtilized;
                            row3["Col5"] = unutilizedCgPrvYrDtl.AmtUnutilized;
                            row3["ITRType"] = "ITR-6";
                            dtSTCG_DeemedCG.Rows.Add(row3);
                            // Cell [50, num] accumulates the unutilized amounts on top of the
                            // number it already holds, read with Val. For example, starting from
                            // 1000 with entries of 500 and 250, it ends at 1750.
                            sprSTCG_Sheet1.Cells[50, num].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[50, num].Value)) + unutilizedCgPrvYrDtl.AmtUnutilized);
                        }
                    }

                    // Rows 51 to 56 are written unconditionally for deemed and pass-through gains,
                    // whether or not the blocks above ran.
                    sprSTCG_Sheet1.Cells[51, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[52, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[53, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    sprSTCG_Sheet1.Cells[54, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    sprSTCG_Sheet1.Cells[55, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[56, num].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
                    // DTAA entries fill sprSTCG4 one row per entry, starting at row 0.
                    if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA is not null && ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls is not null)
                    {
                        i = 0;
                        foreach (var nRIDTAADtls in ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // The test compares the list's Count with RowCount - 1, not with i, so
                            // a row is added on every pass while it holds. For example, Count 3
                            // and RowCount 2 grow the sheet to 3, 4 and then 5 rows, while rows 0
                            // to 2 are written.
                            if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprSTCG4_Sheet1.RowCount - 1))
                            {
                                SheetView argvSpread = sprSTCG4_Sheet1;
                                SheetView withEventsField_vSpread = argvSpread;
                                argvSpread.RowCount = checked(withEventsField_vSpread.RowCount + 1);
                            }

                            sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(nRIDTAADtls.DTAAamt);
                            sprSTCG4_Sheet1.Cells[i, 1].Text = nRIDTAADtls.ItemNoincl;
                            sprSTCG4_Sheet1.Cells[i, 2].Text = nRIDTAADtls.CountryName;
                            sprSTCG4_Sheet1.Cells[i, 3].Text = nRIDTAADtls.CountryCodeExcludingIndia;
                            sprSTCG4_Sheet1.Cells[i, 4].Text = nRIDTAADtls.DTAAarticle;
                            sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(nRIDTAADtls.RateAsPerTreaty);
                            // Only an exact "Y" shows as Yes. "N", any other text, or a null flag
                            // (compared as an empty string) shows as No.
                            sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(nRIDTAADtls.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprSTCG4_Sheet1.Cells[i, 7].Text = nRIDTAADtls.SecITAct;
                            sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(nRIDTAADtls.RateAsPerITAct);
                            sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(nRIDTAADtls.ApplicableRate);
                            checked { i += 1; }
                        }
                    }

                    // The two DTAA totals go into text boxes. The not-taxable total is then parsed
                    // back with Val into cell [57, 4], so text that does not start with a number
                    // lands there as 0.
                    txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                    sprSTCG_Sheet1.Cells[57, 4].Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text));
                    txtTotalCGSTCG.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG);
                }

                // These handlers run after any import that has a ScheduleCG, even when
                // ShortTermCapGain is null. Both receive null for sender and event arguments.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
    }
}
