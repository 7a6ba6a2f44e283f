/*
 * Loads the short-term capital gains section of an ITR-6 JSON object into this form's spreadsheet
 * grids, text boxes and DataTables. ImportSTCGFor23 walks ScheduleCG.ShortTermCapGain in a fixed
 * order. Each land or building sale gets its own column of sprSTCGLand, and its exemption and
 * buyer details become rows in dtSTCG_LandDed and dtSTCG_Land, tied to that column by number. The
 * other sections fill fixed cells in sprSTCG, treaty (DTAA) entries fill sprSTCG4 one row each,
 * and totals go into text boxes. Every added row carries the assessee number and AY from TPITRMod1
 * and the ITRType "ITR-6". The method then calls sprSTCG4_Change and btnSTCG4_Click so those
 * handlers run on the imported values.
 */
using System.Data;
using System.Diagnostics.CodeAnalysis;
using System.Runtime.CompilerServices;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra
{
    public partial class frmITR6_25 : Form
    {

        /// <summary>
        /// Copies one return's short-term capital gain data into the grids and tables, reading ITR6
        /// through the nested null checks below. The counter i is not declared here, so it is
        /// shared form state; several loops reset and reuse it for different meanings, and after
        /// the method it holds whatever the last loop left. The body only reads from ITR6, even
        /// though it is passed by ref.
        /// </summary>
        private void ImportSTCGFor23(ref BriteRex.API21.ITR6_25MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // With no ScheduleCG nothing is imported, and the two handler calls at the end are
            // skipped as well.
            if (ITR6.ScheduleCG is object)
            {
                // Without ShortTermCapGain the grids are left untouched, but the handler calls
                // after this block still run.
                if (ITR6.ScheduleCG.ShortTermCapGain is object)
                {
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild is object && ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls is object)
                    {
                        // The first property goes into column 4 of the land sheet, so i - 3 is the
                        // property's 1-based number. For example, the third property sits in
                        // column 6 and is stored as Col1 = 3.
                        i = 4;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ShortTermCapGainJSon.SaleofLandBuildJson.SaleofLandBuildDtlsJSon items in ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // If there are more properties than columns, the sheet grows by one
                            // column for each extra property, and TPITRMod1.SprLandWidth is called
                            // on the sheet after each new column.
                            if (i >= sprSTCGLand_Sheet1.ColumnCount)
                            {
                                sprSTCGLand_Sheet1.ColumnCount += 1;
                                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                            }

                            // Each property fills a fixed set of rows in its own column: 2–4, 6–8,
                            // 10, 11, 12, 14 and 15. Rows 5, 9 and 13 are not written as values
                            // here.
                            sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(items.FullConsideration);
                            sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(items.PropertyValuation);
                            sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(items.FullConsideration50C);
                            sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(items.AquisitCost);
                            sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(items.ImproveCost);
                            sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(items.ExpOnTrans);
                            sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(items.Balance);
                            // A date is written only if it is present and Information.IsDate
                            // accepts it; otherwise the cell keeps its existing text. Dates are
                            // shown day first, for example 05/03/2024.
                            if (items.DateofPurchase is object && Information.IsDate(items.DateofPurchase))
                                sprSTCGLand_Sheet1.Cells[14, i].Text = Strings.Format(Conversions.ToDate(items.DateofPurchase), "dd/MM/yyyy");
                            if (items.DateofSale is object && Information.IsDate(items.DateofSale))
                                sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(items.DateofSale), "dd/MM/yyyy");
                            if (items.ExemptionOrDednUs54 is object)
                            {
                                if (items.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
                                {
                                    foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson item in items.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        // Adds one row per exemption detail. Description is taken
                                        // from the Tag of this column's row-11 cell, and Col1
                                        // holds the property number so the row can be matched back
                                        // to its column.
                                        DataRow newRow = dtSTCG_LandDed.NewRow();
                                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        newRow["AY"] = TPITRMod1.strAY;
                                        newRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[11, i].Tag);
                                        newRow["Col1"] = i - 3;
                                        newRow["Col2"] = item.ExemptionSecCode;
                                        newRow["Col3"] = item.ExemptionAmount;
                                        newRow["ITRType"] = "ITR-6";
                                        dtSTCG_LandDed.Rows.Add(newRow);
                                    }
                                }

                                // Row 11 shows the grand total given in the JSON, not a sum of the
                                // detail rows added above. It is written even when the detail list
                                // is missing.
                                sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(items.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }

                            sprSTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(items.CapgainonAssets);
                            if (items.TrnsfImmblPrprty is object && items.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls is object)
                            {
                                foreach (var item in items.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    DataRow newRow = dtSTCG_Land.NewRow();
                                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    newRow["AY"] = TPITRMod1.strAY;
                                    // Buyer rows use the Tag of this column's row-13 cell as their
                                    // description. Col1 again holds the property number i - 3.
                                    newRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCGLand_Sheet1.Cells[13, i].Tag);
                                    newRow["Col1"] = i - 3;
                                    newRow["Col2"] = item.NameOfBuyer;
                                    newRow["Col3"] = item.PANofBuyer;
                                    newRow["Col4"] = item.AaadhaarOfBuyer;
                                    newRow["Col5"] = item.PercentageShare;
                                    newRow["Col6"] = item.Amount;
                                    newRow["Col7"] = item.AddressOfProperty;
                                    newRow["Col8"] = item.PinCode;
                                    // The state code is passed through TPITRMod1.DecodeState
                                    // before it is stored, not stored raw.
                                    newRow["Col9"] = TPITRMod1.DecodeState(item.StateCode);
                                    newRow["ITRType"] = "ITR-6";
                                    dtSTCG_Land.Rows.Add(newRow);
                                }
                            }

                            // i moves on only after all of this property's detail rows are added,
                            // so they share one column number.
                            i += 1;
                        }
                    }

                    // A dtSTCG_2a row is added only when the slump-sale FullConsideration is
                    // present. Its description comes from the Tag of sprSTCG cell [1,2], and it
                    // records the two FMV values.
                    if (ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration is object)
                    {
                        DataRow newRow = dtSTCG_2a.NewRow();
                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        newRow["AY"] = TPITRMod1.strAY;
                        newRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[1, 2].Tag);
                        newRow["Col1"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii;
                        newRow["Col2"] = ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii;
                        newRow["ITRType"] = "ITR-6";
                        dtSTCG_2a.Rows.Add(newRow);
                    }

                    // These three cells are written whether or not the row above was added.
                    sprSTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    sprSTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);
                    // Every entry writes the same cells in columns 4 and 5, so when there are
                    // several entries the last one's values remain. For example, a list of "1A"
                    // followed by "5AD1biip" leaves the 115AD(1)(b)(ii) text in row 4.
                    if (ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT is object)
                    {
                        foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            // A null section code becomes "", which falls to the default case and
                            // clears the row-4 label.
                            switch (item.MFSectionCode ?? "")
                            {
                                case "1A":
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "111A (For Others)";
                                        break;
                                    }

                                case "5AD1biip":
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                        break;
                                    }

                                default:
                                    {
                                        sprSTCG_Sheet1.Cells[4, 4].Text = "";
                                        break;
                                    }
                            }

                            // Values from EquityMFonSTTDtls_BE go into column 4 and values from
                            // EquityMFonSTTDtls go into column 5, using the same row layout (5,
                            // 7–10 and 11–13).
                            if (item.EquityMFonSTTDtls_BE is object)
                            {
                                sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.FullConsideration);
                                if (item.EquityMFonSTTDtls_BE.DeductSec48 is object)
                                {
                                    sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                                }

                                sprSTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.BalanceCG);
                                sprSTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[13, 4].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.CapgainonAssets);
                            }

                            if (item.EquityMFonSTTDtls is object)
                            {
                                sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.FullConsideration);
                                if (item.EquityMFonSTTDtls.DeductSec48 is object)
                                {
                                    sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }

                                sprSTCG_Sheet1.Cells[11, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[12, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[13, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.CapgainonAssets);
                            }
                        }
                    }

                    // The NRI STT amounts fill rows 15–18 of column 4.
                    if (ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl is object)
                    {
                        sprSTCG_Sheet1.Cells[15, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[16, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
                        sprSTCG_Sheet1.Cells[17, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
                        sprSTCG_Sheet1.Cells[18, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }

                    // This block fills rows 21–25, 27–30 and 31–33 of column 4. The deduction rows
                    // 27–30 are written only when DeductSec48 is present.
                    if (ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD is object)
                    {
                        sprSTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[25, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                        if (ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48 is object)
                        {
                            sprSTCG_Sheet1.Cells[27, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[28, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[29, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[33, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                    }

                    // Other assets use rows 36–40, 42–45 and 46–51 of column 4. Rows 42–45 need
                    // DeductSec48, and row 49 needs the exemption block.
                    if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets is object)
                    {
                        sprSTCG_Sheet1.Cells[36, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[37, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[38, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[39, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[40, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                        if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48 is object)
                        {
                            sprSTCG_Sheet1.Cells[42, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[43, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[44, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                        if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54 is object)
                        {
                            if (ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is object)
                            {
                                // i is reset here and counts the detail rows, but the rows
                                // themselves are not keyed by it.
                                i = 0;
                                foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.Exemptionordednus541.ExemptionOrDednUs54DtlsJson item in ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    DataRow newRow = dtSTCG_6FDed.NewRow();
                                    newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    newRow["AY"] = TPITRMod1.strAY;
                                    // Every row in this loop takes its description from the Tag of
                                    // cell [49,4], not from a per-row cell.
                                    newRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[49, 4].Tag);
                                    newRow["Col1"] = item.ExemptionSecCode;
                                    newRow["Col2"] = item.ExemptionAmount;
                                    newRow["ITRType"] = "ITR-6";
                                    dtSTCG_6FDed.Rows.Add(newRow);
                                    i++;
                                }
                            }

                            // Row 49 shows the JSON grand total, whether or not any detail rows
                            // exist.
                            sprSTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                        // The flag is set only inside the other-assets block. "Y" becomes Yes, "N"
                        // becomes No, and anything else, including null, clears the cell.
                        switch (ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "")
                        {
                            case "Y":
                                {
                                    sprSTCG_Sheet1.Cells[51, 4].Text = "Yes";
                                    break;
                                }

                            case "N":
                                {
                                    sprSTCG_Sheet1.Cells[51, 4].Text = "No";
                                    break;
                                }

                            default:
                                {
                                    sprSTCG_Sheet1.Cells[51, 4].Text = "";
                                    break;
                                }
                        }
                    }

                    if (ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg is object && ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls is object)
                    {
                        // i is reset here, but this loop never uses it.
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson items in ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            DataRow newRow = dtSTCG_DeemedCG.NewRow();
                            newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            newRow["AY"] = TPITRMod1.strAY;
                            newRow["Description"] = RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[52, 4].Tag);
                            newRow["Col1"] = items.PrvYrInWhichAsstTrnsfrd;
                            newRow["Col2"] = items.SectionClmd;
                            newRow["Col3"] = items.YrInWhichAssetAcq;
                            newRow["Col4"] = items.AmtUtilized;
                            newRow["Col5"] = items.AmtUnutilized;
                            newRow["ITRType"] = "ITR-6";
                            dtSTCG_DeemedCG.Rows.Add(newRow);
                            // Keeps a running total in cell [52,4]: it reads the cell's Value
                            // through Conversion.Val (an empty cell counts as 0), adds
                            // AmtUnutilized and writes the result back. The cell is not cleared
                            // first, so starting empty, entries of 1000 and 500 leave 1500, and
                            // any earlier value is added to.
                            sprSTCG_Sheet1.Cells[52, 4].Text = Conversions.ToString(Conversion.Val(RuntimeHelpers.GetObjectValue(sprSTCG_Sheet1.Cells[52, 4].Value)) + items.AmtUnutilized);
                        }
                    }

                    // The deemed and pass-through figures are written to rows 53–59 whenever
                    // ShortTermCapGain exists.
                    sprSTCG_Sheet1.Cells[53, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[54, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
                    sprSTCG_Sheet1.Cells[55, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    sprSTCG_Sheet1.Cells[56, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    sprSTCG_Sheet1.Cells[57, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
                    sprSTCG_Sheet1.Cells[58, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);
                    if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA is object && ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls is object)
                    {
                        // Here i is the sheet row, so the first DTAA entry goes into row 0.
                        i = 0;
                        foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.NRICgDTAAJson.NRIDTAADtlsJson item in ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // Whether to add a row depends on the list's total count compared with
                            // RowCount - 1, not on the current row i. When the check passes, one
                            // row is added for this item.
                            if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                                sprSTCG4_Sheet1.RowCount += 1;
                            sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(item.DTAAamt);
                            sprSTCG4_Sheet1.Cells[i, 1].Text = item.ItemNoincl;
                            sprSTCG4_Sheet1.Cells[i, 2].Text = item.CountryName;
                            sprSTCG4_Sheet1.Cells[i, 3].Text = item.CountryCodeExcludingIndia;
                            sprSTCG4_Sheet1.Cells[i, 4].Text = item.DTAAarticle;
                            sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(item.RateAsPerTreaty);
                            // Only an exact, case-sensitive "Y" becomes Yes; any other value, and
                            // a null (which CompareString treats as empty), becomes No.
                            sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(item.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprSTCG4_Sheet1.Cells[i, 7].Text = item.SecITAct;
                            sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(item.RateAsPerITAct);
                            sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(item.ApplicableRate);
                            i += 1;
                        }
                    }

                    txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
                    // Row 60 gets the numeric value of the text box, so text that is not a number
                    // ends up as 0.
                    sprSTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text));
                    txtTotalCGSTCG.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG);
                    if (ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares is object)
                    {
                        if (ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls is object)
                        {
                            foreach (BriteRex.API21.ITR6_25MainJson.ITRJSon.ShortTermCapGainJSon.CapitalLossBuyBackSharesDtlsJson item in ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                            {
                                // The rate code picks the row: STL20 goes to 66, STL30 to 67,
                                // STLAR to 68. Other codes are ignored, and a repeated code
                                // overwrites the earlier amount. These cells are set through Value
                                // rather than Text.
                                if (Operators.CompareString(item.Rate, "STL20", false) == 0)
                                    sprSTCG_Sheet1.Cells[66, 4].Value = item.Amount;
                                if (Operators.CompareString(item.Rate, "STL30", false) == 0)
                                    sprSTCG_Sheet1.Cells[67, 4].Value = item.Amount;
                                if (Operators.CompareString(item.Rate, "STLAR", false) == 0)
                                    sprSTCG_Sheet1.Cells[68, 4].Value = item.Amount;
                            }
                        }

                        // Row 65 holds the JSON total for buy-back losses, not a sum of rows
                        // 66–68.
                        sprSTCG_Sheet1.Cells[65, 4].Value = ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }
                }

                // The handlers are called directly with a null sender and null event args, after
                // all imports, change handler first and then the click handler.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
    }
}
