/*
 * Copies the short-term capital gain part of a parsed ITR-2 JSON object into the form's spread
 * grids and text boxes. ImportSTCGFor23 walks the nested ShortTermCapGainFor23 object in a fixed
 * order. Land and building sales go into sprSTCGLand, with their buyers in sprSTCGBuyer. The
 * equity/MF, NRI and other-asset figures go into sprSTCG, unutilized gains into sprSTCG1 and DTAA
 * rows into sprSTCG2, followed by totals and buy-back losses. Grids grow by one row or column as
 * entries arrive. Only after every cell is filled does it call the sprSTCG1 and sprSTCG2 change
 * handlers and the btnSTCG2 click handler, so their logic runs on the imported values.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;

namespace ElveTra
{
    public partial class frmITR2U_25 : global::System.Windows.Forms.Form
    {
        /// <summary>
        /// objJSon is only read here, never reassigned. SaleofLandBuild, EquityMFonSTT,
        /// UnutilizedCg, NRICgDTAA and CapitalLossBuyBackShares are each skipped when null.
        /// NRITransacSec48Dtl, NRISecur115AD and SaleOnOtherAssets are dereferenced without a null
        /// check, so the JSON must contain them or a NullReferenceException is thrown partway
        /// through the import.
        /// </summary>
        private void ImportSTCGFor23(ref BriteRex.API21.ITR2U_25MainJson objJSon)
        {
            // row counts land entries first and is then reset to 0 and reused as the row index for
            // sprSTCG1, sprSTCG2 and the buy-back loop.
            short row;
            int Column;
            short GridRowCount;
            // Every single-value STCG figure is written to this one column of sprSTCG.
            Column = 4;
            row = 0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild == null))
            {
                foreach (var SaleofLandBuildDtls in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Land entry n occupies column n + 4, so the first entry lands in column 4.
                    // With ColumnCount 5, entry 0 fits in column 4. Entry 1 needs column 5, so 5
                    // >= 5 adds a sixth column before writing. After each growth the sheet is
                    // passed to TPITRMod1.SprLandWidth.
                    if (row + 4 >= sprSTCGLand_Sheet1.ColumnCount)
                    {
                        sprSTCGLand_Sheet1.ColumnCount += 1;
                        TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                    }

                    // Conversion.Val reads the leading numeric part of the text and gives 0 when
                    // there is none. Rows 2–4 take the consideration values and rows 6–12 the
                    // deductions and resulting gain; rows 5 and 13 are not written.
                    sprSTCGLand_Sheet1.Cells[2, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.FullConsideration);
                    sprSTCGLand_Sheet1.Cells[3, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.PropertyValuation);
                    sprSTCGLand_Sheet1.Cells[4, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.FullConsideration50C);
                    sprSTCGLand_Sheet1.Cells[6, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.AquisitCost);
                    sprSTCGLand_Sheet1.Cells[7, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.ImproveCost);
                    sprSTCGLand_Sheet1.Cells[8, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.ExpOnTrans);
                    sprSTCGLand_Sheet1.Cells[9, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.TotalDedn);
                    sprSTCGLand_Sheet1.Cells[10, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.Balance);
                    sprSTCGLand_Sheet1.Cells[11, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.DeductionUs54B);
                    sprSTCGLand_Sheet1.Cells[12, row + 4].Value = Conversion.Val(SaleofLandBuildDtls.STCGonImmvblPrprty);
                    // Buyers are appended after the rows already filled in sprSTCGBuyer, so buyers
                    // of earlier land entries and any pre-existing rows are kept.
                    GridRowCount = Conversions.ToShort(sprSTCGBuyer_Sheet1.NonEmptyRowCount);
                    if (!(SaleofLandBuildDtls.TrnsfImmblPrprty == null))
                    {
                        GridRowCount = Conversions.ToShort(sprSTCGBuyer_Sheet1.NonEmptyRowCount);
                        foreach (var BuyerSTCG in SaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            // Clamps the start index so a negative non-empty count still writes
                            // from row 0.
                            if (GridRowCount < 0)
                                GridRowCount = 0;
                            // Keeps one spare row below the data. With RowCount 3, writing at
                            // index 2 first grows the sheet to 4 rows.
                            if (GridRowCount >= sprSTCGBuyer_Sheet1.RowCount - 1)
                            {
                                sprSTCGBuyer_Sheet1.RowCount += 1;
                            }

                            // Column 0 stores the 1-based number of the land entry (row + 1),
                            // which ties each buyer to its column in sprSTCGLand.
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 0].Value = (row + 1);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 1].Value = (BuyerSTCG.NameOfBuyer);
                            // PAN and Aadhaar go into Text rather than Value, so they stay exactly
                            // as given in the JSON.
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 2].Text = (BuyerSTCG.PANofBuyer);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 3].Text = (BuyerSTCG.AaadhaarOfBuyer);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 4].Value = (BuyerSTCG.PercentageShare);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 5].Value = (BuyerSTCG.Amount);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 6].Text = (BuyerSTCG.AddressOfProperty);
                            sprSTCGBuyer_Sheet1.Cells[GridRowCount, 7].Value = (BuyerSTCG.PinCode);
                            GridRowCount = Conversions.ToShort(GridRowCount + 1);
                        }
                    }

                    // Unparseable or missing dates leave rows 14 and 15 untouched. A parseable
                    // value such as 2023-04-15 is reformatted to 15/04/2023.
                    if (Information.IsDate(SaleofLandBuildDtls.DateofPurchase))
                    {
                        sprSTCGLand_Sheet1.Cells[14, row + 4].Value = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                    }

                    if (Information.IsDate(SaleofLandBuildDtls.DateofSale))
                    {
                        sprSTCGLand_Sheet1.Cells[15, row + 4].Value = Strings.Format(Conversions.ToDate(SaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                    }

                    row = Conversions.ToShort(row + 1);
                }
            }

            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT == null))
            {
                foreach (var STCGCompAs in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.EquityMFonSTT)
                {

                    // The section code only sets the label in row 1, column 4. Any code other than
                    // "1A" or "5AD1biip" leaves the existing label in place.
                    if (STCGCompAs.MFSectionCode == "1A")
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Text = "111A (For Others)";
                    }
                    else if (STCGCompAs.MFSectionCode == "5AD1biip")
                    {
                        sprSTCG_Sheet1.Cells[1, 4].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                    }

                    // Column 4 receives the EquityMFonSTTDtls_BE figures and column 5 the
                    // EquityMFonSTTDtls figures, on the same rows 2 and 4–10; row 3 is not
                    // written.
                    sprSTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.FullConsideration);
                    sprSTCG_Sheet1.Cells[4, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[6, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                    sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.BalanceCG);
                    sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                    sprSTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls_BE.CapgainonAssets);
                    sprSTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.FullConsideration);
                    sprSTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[6, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                    sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.BalanceCG);
                    sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.LossSec94of7Or94of8);
                    sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(STCGCompAs.EquityMFonSTTDtls.CapgainonAssets);
                    // Only the first EquityMFonSTT entry is imported; the break stops the loop, so
                    // later entries are ignored.
                    break;
                }
            }

            // NRI STT figures fill rows 12–15 of the fixed column.
            sprSTCG_Sheet1.Cells[12, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaid);
            sprSTCG_Sheet1.Cells[13, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
            sprSTCG_Sheet1.Cells[14, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
            sprSTCG_Sheet1.Cells[15, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRITransacSec48Dtl.NRItaxSTTNotPaid);
            // NRISecur115AD fills rows 18–22 and 24–30, and SaleOnOtherAssets fills rows 33–37,
            // 39–44 and 47. Rows 23, 38, 45 and 46 are not written by this block.
            sprSTCG_Sheet1.Cells[18, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdRecvUnqshr);
            sprSTCG_Sheet1.Cells[19, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[20, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[21, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[22, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.FullConsideration);
            sprSTCG_Sheet1.Cells[24, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[25, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[26, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[27, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[28, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.BalanceCG);
            sprSTCG_Sheet1.Cells[29, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[30, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRISecur115AD.CapgainonAssets);
            sprSTCG_Sheet1.Cells[33, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
            sprSTCG_Sheet1.Cells[34, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FairMrktValueUnqshr);
            sprSTCG_Sheet1.Cells[35, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdSec50CA);
            sprSTCG_Sheet1.Cells[36, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullValueConsdOthUnqshr);
            sprSTCG_Sheet1.Cells[37, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.FullConsideration);
            sprSTCG_Sheet1.Cells[39, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.AquisitCost);
            sprSTCG_Sheet1.Cells[40, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ImproveCost);
            sprSTCG_Sheet1.Cells[41, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
            sprSTCG_Sheet1.Cells[42, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.DeductSec48.TotalDedn);
            sprSTCG_Sheet1.Cells[43, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.BalanceCG);
            sprSTCG_Sheet1.Cells[44, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.LossSec94of7Or94of8);
            sprSTCG_Sheet1.Cells[47, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.SaleOnOtherAssets.CapgainonAssets);
            // The flag string is assigned as-is, without conversion.
            sprSTCG_Sheet1.Cells[48, Column].Text = (objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedStcgFlag);
            // Reset so the unutilized-gain rows start at row 0 of sprSTCG1.
            row = 0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg == null))
            {
                foreach (var unUtilized in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    // Same spare-row rule as the buyer grid: the sheet grows when the write index
                    // reaches RowCount - 1.
                    if (row >= sprSTCG1_Sheet1.RowCount - 1)
                    {
                        sprSTCG1_Sheet1.RowCount += 1;
                    }

                    sprSTCG1_Sheet1.Cells[row, 0].Text = (unUtilized.PrvYrInWhichAsstTrnsfrd);
                    sprSTCG1_Sheet1.Cells[row, 1].Text = (unUtilized.SectionClmd);
                    sprSTCG1_Sheet1.Cells[row, 2].Text = (unUtilized.YrInWhichAssetAcq);
                    // The utilized and unutilized amounts go through Conversion.Val, so
                    // non-numeric text is stored as 0.
                    sprSTCG1_Sheet1.Cells[row, 3].Value = Conversion.Val(unUtilized.AmtUtilized);
                    sprSTCG1_Sheet1.Cells[row, 4].Value = Conversion.Val(unUtilized.AmtUnutilized);
                    row = Conversions.ToShort(row + 1);
                }
            }

            // The deemed-gain and pass-through income figures fill rows 50–56.
            sprSTCG_Sheet1.Cells[50, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[51, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[52, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[53, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG15Per);
            sprSTCG_Sheet1.Cells[54, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG20Per);
            sprSTCG_Sheet1.Cells[55, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[56, Column].Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.PassThrIncNatureSTCGAppRate);
            // Reset so DTAA rows start at row 0 of sprSTCG2.
            row = 0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA == null))
            {
                foreach (var NRIDTAA in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls)
                {
                    // The test compares the list's total Count, not the current row, so the sheet
                    // may gain a row on every iteration. With Count 3 and RowCount 2, the three
                    // iterations grow it to 3, 4 and then 5 rows.
                    if (objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG2_Sheet1.RowCount - 1)
                    {
                        sprSTCG2_Sheet1.RowCount += 1;
                    }

                    sprSTCG2_Sheet1.Cells[row, 0].Text = Conversions.ToString(NRIDTAA.DTAAamt);
                    sprSTCG2_Sheet1.Cells[row, 1].Text = NRIDTAA.ItemNoincl;
                    sprSTCG2_Sheet1.Cells[row, 2].Text = NRIDTAA.CountryName;
                    sprSTCG2_Sheet1.Cells[row, 3].Text = NRIDTAA.CountryCodeExcludingIndia;
                    sprSTCG2_Sheet1.Cells[row, 4].Text = NRIDTAA.DTAAarticle;
                    sprSTCG2_Sheet1.Cells[row, 5].Text = Conversions.ToString(NRIDTAA.RateAsPerTreaty);
                    // "Y" becomes "Yes"; any other value, including null, becomes "N".
                    sprSTCG2_Sheet1.Cells[row, 6].Text = Conversions.ToString(Interaction.IIf(NRIDTAA.TaxRescertifiedFlag == "Y", "Yes", "N"));
                    sprSTCG2_Sheet1.Cells[row, 7].Text = NRIDTAA.SecITAct;
                    sprSTCG2_Sheet1.Cells[row, 8].Text = Conversions.ToString(NRIDTAA.RateAsPerITAct);
                    sprSTCG2_Sheet1.Cells[row, 9].Text = Conversions.ToString(NRIDTAA.ApplicableRate);
                    row = Conversions.ToShort(row + 1);
                }
            }

            // The DTAA totals and the overall STCG go into text boxes rather than grid cells.
            txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtNotTaxUsDTAAStcg);
            txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalAmtTaxUsDTAAStcg);
            txtTotalCGSTCG.Text = Conversions.ToString(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.TotalSTCG);
            row = 0;
            if (!(objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares == null))
            {
                foreach (var CLBBDtls in objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                {
                    // Each rate code maps to its own row: STL20 to 59, STL30 to 60 and STLAR to
                    // 61. Unrecognised codes are ignored. If a code repeats, the later entry
                    // overwrites the earlier amount.
                    if (CLBBDtls.Rate == "STL20")
                    {
                        sprSTCG_Sheet1.Cells[59, Column].Value = CLBBDtls.Amount;
                    }

                    if (CLBBDtls.Rate == "STL30")
                    {
                        sprSTCG_Sheet1.Cells[60, Column].Value = CLBBDtls.Amount;
                    }

                    if (CLBBDtls.Rate == "STLAR")
                    {
                        sprSTCG_Sheet1.Cells[61, Column].Value = CLBBDtls.Amount;
                    }
                }

                // The total is written to row 58 only when the buy-back section exists; otherwise
                // rows 58–61 keep their previous values.
                sprSTCG_Sheet1.Cells[58, Column].Value = objJSon.ITR.ITR2.ScheduleCGFor23.ShortTermCapGainFor23.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            // The handlers receive a placeholder sender and ChangeEventArgs for row 0, column 0 on
            // a new SpreadView wrapping each spread. The button handler receives null sender and
            // args. These calls must stay after all cells are filled so they see the imported
            // data.
            sprSTCG1_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG1), 0, 0));
            sprSTCG2_Change(new object(), new ChangeEventArgs(new SpreadView(sprSTCG2), 0, 0));
            btnSTCG2_Click(null, null);
        }
    }
}
