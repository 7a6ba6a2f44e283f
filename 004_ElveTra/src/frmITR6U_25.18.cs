/*
 * Copies the short-term capital gain part of a parsed ITR-6 JSON object into this form's
 * spreadsheet grids, a few text boxes and several DataTables. ImportSTCGFor23 walks the
 * ShortTermCapGain sections in a fixed order. It starts with land and building sales, one
 * sprSTCGLand column per sale, then the slump sale, equity items, NRI sections and other assets on
 * sprSTCG. It continues with unutilized gains, deemed and pass-through amounts, DTAA entries on
 * sprSTCG4, totals and buy-back losses. Nested lists such as exemptions, buyers and prior-year
 * entries become DataTable rows stamped with the assessee number, assessment year, a Description
 * taken from a grid cell's Tag, and "ITR-6". The method ends by calling sprSTCG4_Change and
 * btnSTCG4_Click with null arguments, as it also does when no short-term section exists.
 */
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Newtonsoft.Json;
using BriteRex.API21;
using static BriteRex.API21.ITR6U_25MainJson.ITRJSon;


namespace ElveTra
{
    public partial class frmITR6U_25 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the grids only where the JSON has values: cells whose source object is null keep
        /// whatever they held before, and DataTable rows are appended, not replaced. The ITR6
        /// argument is passed by reference but is only read here. The form-level iCol field is
        /// reused as a counter by several loops, so its value after the call is whatever the last
        /// loop left.
        /// </summary>
        private void ImportSTCGFor23(ref ITR6JSon ITR6)
        {
            // Despite its name, iRow is used as the column index in sprSTCG_Sheet1.Cells[row,
            // column], so every single-value field below lands in column 4 of that sheet.
            int iRow = 4;
            // With no ScheduleCG at all the method leaves immediately, without even running the
            // sprSTCG4 refresh done on the other exit paths.
            if (Information.IsNothing(ITR6.ScheduleCG))
                return;
            // A ScheduleCG without a short-term section still triggers the same two sprSTCG4
            // handlers that run at the end, so that sheet is refreshed even though nothing was
            // imported.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain))
            {
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
                return;
            }

            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild) == false)
            {
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls) == false)
                {
                    // Sales start at column 4 of sprSTCGLand, and the number stored in Col1 of the
                    // detail tables is iCol - 3. That makes the first sale 1 and, for example, the
                    // third sale (iCol 6) number 3.
                    iCol = 4;

                    foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                    {
                        // The sheet grows by one column whenever the next sale would fall past its
                        // last column, and SprLandWidth is re-applied after each addition. For
                        // example, with ColumnCount 5 the second sale (iCol 5) raises it to 6.
                        if (iCol >= sprSTCGLand_Sheet1.ColumnCount)
                        {
                            sprSTCGLand_Sheet1.ColumnCount += 1;
                            TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                        }

                        // Each sale fills rows 2–4, 6–8 and 10 of its column; rows 5 and 9 are not
                        // written here.
                        sprSTCGLand_Sheet1.Cells[2, iCol].Text = Conversions.ToString(item.FullConsideration); //Full value of Consideration(Rs.)
                        sprSTCGLand_Sheet1.Cells[3, iCol].Text = Conversions.ToString(item.PropertyValuation);
                        sprSTCGLand_Sheet1.Cells[4, iCol].Text = Conversions.ToString(item.FullConsideration50C);//Full value of Consideration(Rs.)
                        sprSTCGLand_Sheet1.Cells[6, iCol].Text = Conversions.ToString(item.AquisitCost); //'Total cost of acquisition
                        sprSTCGLand_Sheet1.Cells[7, iCol].Text = Conversions.ToString(item.ImproveCost); //'Total cost of improvement
                        sprSTCGLand_Sheet1.Cells[8, iCol].Text = Conversions.ToString(item.ExpOnTrans);//'Expenditure wholly and exclusively in connection with such transfer

                        sprSTCGLand_Sheet1.Cells[10, iCol].Text = Conversions.ToString(item.Balance);
                        // Purchase and sale dates are written only when present and accepted by
                        // Information.IsDate, reformatted as dd/MM/yyyy. Otherwise rows 14 and 15
                        // keep their prior text.
                        if (Information.IsNothing(item.DateofPurchase) == false)
                        {
                            if (Information.IsDate(item.DateofPurchase))
                                sprSTCGLand_Sheet1.Cells[14, iCol].Text = Strings.Format(Conversions.ToDate(item.DateofPurchase), "dd/MM/yyyy");
                        }

                        if (Information.IsNothing(item.DateofSale) == false)
                        {
                            if (Information.IsDate(item.DateofSale))
                                sprSTCGLand_Sheet1.Cells[15, iCol].Text = Strings.Format(Conversions.ToDate(item.DateofSale), "dd/MM/yyyy");
                        }

                        // Each section 54 exemption entry becomes a dtSTCG_LandDed row tied to
                        // this sale's number, with its Description taken from row 11's Tag. Row
                        // 11's text gets the grand total even when the detail list is null.
                        if (Information.IsNothing(item.ExemptionOrDednUs54) == false)
                        {
                            if (Information.IsNothing(item.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                            {
                                foreach (var items in item.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    var row_ = dtSTCG_LandDed.NewRow();
                                    row_["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row_["AY"] = TPITRMod1.strAY;
                                    row_["Description"] = sprSTCGLand_Sheet1.Cells[11, iCol].Tag;
                                    row_["Col1"] = iCol - 3;
                                    row_["Col2"] = (items.ExemptionSecCode);
                                    row_["Col3"] = (items.ExemptionAmount);
                                    row_["ITRType"] = "ITR-6";
                                    dtSTCG_LandDed.Rows.Add(row_);
                                }
                            }
                            sprSTCGLand_Sheet1.Cells[11, iCol].Text = Conversions.ToString(item.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        sprSTCGLand_Sheet1.Cells[12, iCol].Text = Conversions.ToString(item.CapgainonAssets);

                        // Each buyer of the transferred property becomes a dtSTCG_Land row keyed
                        // the same way, using row 13's Tag. The state code is turned into display
                        // text by TPITRMod1.DecodeState before it is stored.
                        if (Information.IsNothing(item.TrnsfImmblPrprty) == false)
                        {
                            if (Information.IsNothing(item.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls) == false)
                            {
                                foreach (var items in item.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    var row_ = dtSTCG_Land.NewRow();
                                    row_["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row_["AY"] = TPITRMod1.strAY;
                                    row_["Description"] = sprSTCGLand_Sheet1.Cells[13, iCol].Tag;
                                    row_["Col1"] = iCol - 3;
                                    row_["Col2"] = items.NameOfBuyer;
                                    row_["Col3"] = items.PANofBuyer;
                                    row_["Col4"] = items.AaadhaarOfBuyer;
                                    row_["Col5"] = items.PercentageShare;

                                    row_["Col6"] = items.Amount;
                                    row_["Col7"] = items.AddressOfProperty;
                                    row_["Col8"] = items.PinCode;
                                    row_["Col9"] = TPITRMod1.DecodeState(items.StateCode);
                                    row_["ITRType"] = "ITR-6";
                                    dtSTCG_Land.Rows.Add(row_);
                                }
                            }
                        }
                        // Advancing only here keeps the column index and the Col1 sale number in
                        // step for every sale, including sales with no nested lists.
                        iCol += 1;
                    }
                }
            }

            // Only FullConsideration is tested before reading SlumpSaleInStcg. The dtSTCG_2a row
            // holding the two FMV values is added only when it is non-null, but rows 1–3 of column
            // 4 are written either way.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration) == false)
            {
                var row_ = dtSTCG_2a.NewRow();
                row_["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                row_["AY"] = TPITRMod1.strAY;
                row_["Description"] = sprSTCG_Sheet1.Cells[1, 2].Tag;
                row_["Col1"] = (ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEii);
                row_["Col2"] = (ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FMV11UAEiii);
                row_["ITRType"] = "ITR-6";
                dtSTCG_2a.Rows.Add(row_);
            }
            sprSTCG_Sheet1.Cells[1, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
            sprSTCG_Sheet1.Cells[2, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
            sprSTCG_Sheet1.Cells[3, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);

            // All equity/STT items write into the same cells, so when the list holds more than one
            // item the values of the last one remain on screen.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT) == false)
            {
                foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                {
                    // A null section code is treated as an empty string. Codes other than "1A" and
                    // "5AD1biip" leave the row 4 label blank.
                    switch (item.MFSectionCode ?? "")
                    {
                        case "1A":
                            {
                                sprSTCG_Sheet1.Cells[4, iRow].Text = "111A (For Others)";
                                break;
                            }

                        case "5AD1biip":
                            {
                                sprSTCG_Sheet1.Cells[4, iRow].Text = "115AD(1)(b)(ii) (for foreign Institutional Investor)";
                                break;
                            }

                        default:
                            {
                                sprSTCG_Sheet1.Cells[4, iRow].Text = "";
                                break;
                            }
                    }

                    // The "_BE" details go to column 4 (iRow) and the plain details to the fixed
                    // column 5, in the same rows 5 and 7–13. Row 6 is not written in either
                    // column.
                    if (Information.IsNothing(item.EquityMFonSTTDtls_BE) == false)
                    {
                        sprSTCG_Sheet1.Cells[5, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.FullConsideration);
                        if (Information.IsNothing(item.EquityMFonSTTDtls_BE.DeductSec48) == false)
                        {
                            sprSTCG_Sheet1.Cells[7, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[8, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[9, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[10, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[11, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.BalanceCG);
                        sprSTCG_Sheet1.Cells[12, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[13, iRow].Text = Conversions.ToString(item.EquityMFonSTTDtls_BE.CapgainonAssets);
                    }

                    if (Information.IsNothing(item.EquityMFonSTTDtls) == false)
                    {
                        sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(item.EquityMFonSTTDtls.FullConsideration);
                        if (Information.IsNothing(item.EquityMFonSTTDtls.DeductSec48) == false)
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

            // NRI transaction amounts fill rows 15–18 of column 4 only when that section exists.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl) == false)
            {
                sprSTCG_Sheet1.Cells[15, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                sprSTCG_Sheet1.Cells[16, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
                sprSTCG_Sheet1.Cells[17, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
                sprSTCG_Sheet1.Cells[18, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
            }

            // The section 115AD securities block fills rows 21–25 and 27–33. The section 48
            // deduction rows 27–30 are filled only when DeductSec48 is present, and row 26 is not
            // written.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD) == false)
            {
                sprSTCG_Sheet1.Cells[21, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                sprSTCG_Sheet1.Cells[22, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                sprSTCG_Sheet1.Cells[23, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);

                sprSTCG_Sheet1.Cells[24, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                sprSTCG_Sheet1.Cells[25, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);

                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48) == false)
                {
                    sprSTCG_Sheet1.Cells[27, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[28, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[29, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[30, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                }

                sprSTCG_Sheet1.Cells[31, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                sprSTCG_Sheet1.Cells[32, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                sprSTCG_Sheet1.Cells[33, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
            }

            // Other-asset sales use rows 36–40 and 42–51 with the same pattern. The
            // unutilized-gain Yes/No flag in row 51 is set only inside this block.
            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets) == false)
            {
                sprSTCG_Sheet1.Cells[36, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                sprSTCG_Sheet1.Cells[37, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                sprSTCG_Sheet1.Cells[38, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                sprSTCG_Sheet1.Cells[39, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                sprSTCG_Sheet1.Cells[40, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);

                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48) == false)
                {
                    sprSTCG_Sheet1.Cells[42, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                    sprSTCG_Sheet1.Cells[43, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                    sprSTCG_Sheet1.Cells[44, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                    sprSTCG_Sheet1.Cells[45, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                }

                sprSTCG_Sheet1.Cells[46, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                sprSTCG_Sheet1.Cells[47, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                sprSTCG_Sheet1.Cells[48, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54) == false)
                {
                    if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) == false)
                    {
                        iCol = 0;
                        foreach (var items in ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                        {
                            // Each exemption entry becomes one dtSTCG_6FDed row holding the
                            // section code and amount, with row 49's Tag as its Description. Row
                            // 49's text itself receives the grand total.
                            var row_ = dtSTCG_6FDed.NewRow();
                            row_["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row_["AY"] = TPITRMod1.strAY;
                            row_["Description"] = sprSTCG_Sheet1.Cells[49, iRow].Tag;
                            row_["Col1"] = items.ExemptionSecCode;
                            row_["Col2"] = items.ExemptionAmount;
                            row_["ITRType"] = "ITR-6";
                            dtSTCG_6FDed.Rows.Add(row_);
                            iCol += 1;
                        }
                    }
                    sprSTCG_Sheet1.Cells[49, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                }

                sprSTCG_Sheet1.Cells[50, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);
                // "Y" and "N" are shown as "Yes" and "No". Any other value, or null, clears the
                // cell.
                switch (ITR6.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "")
                {
                    case "Y":
                        {
                            sprSTCG_Sheet1.Cells[51, iRow].Text = "Yes";
                            break;
                        }

                    case "N":
                        {
                            sprSTCG_Sheet1.Cells[51, iRow].Text = "No";
                            break;
                        }

                    default:
                        {
                            sprSTCG_Sheet1.Cells[51, iRow].Text = "";
                            break;
                        }
                }
            }

            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg) == false)
            {
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls) == false)
                {
                    iCol = 0;
                    // Each prior-year entry is appended to dtSTCG_DeemedCG with row 52's Tag as
                    // its Description. The loop also keeps a running total of unutilized amounts
                    // in row 52.
                    foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                    {
                        var row_ = dtSTCG_DeemedCG.NewRow();
                        row_["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                        row_["AY"] = TPITRMod1.strAY;
                        row_["Description"] = sprSTCG_Sheet1.Cells[52, iRow].Tag;
                        row_["Col1"] = item.PrvYrInWhichAsstTrnsfrd;
                        row_["Col2"] = item.SectionClmd;
                        row_["Col3"] = item.YrInWhichAssetAcq;
                        row_["Col4"] = item.AmtUtilized;
                        row_["Col5"] = item.AmtUnutilized;
                        row_["ITRType"] = "ITR-6";
                        dtSTCG_DeemedCG.Rows.Add(row_);
                        // The sum starts from whatever row 52 already held, read through
                        // Conversion.Val. For example, an empty cell followed by entries of 500
                        // and 250 ends showing 750, while a cell already holding 100 would end at
                        // 850.
                        sprSTCG_Sheet1.Cells[52, iRow].Text = Conversions.ToString(Conversion.Val(sprSTCG_Sheet1.Cells[52, iRow].Value) + item.AmtUnutilized);
                    }
                }
            }

            // Rows 53–59 are written unconditionally from top-level fields of the short-term
            // section, whether or not the sections above were present.
            sprSTCG_Sheet1.Cells[53, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
            sprSTCG_Sheet1.Cells[54, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);
            sprSTCG_Sheet1.Cells[55, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
            sprSTCG_Sheet1.Cells[56, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
            sprSTCG_Sheet1.Cells[57, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
            sprSTCG_Sheet1.Cells[58, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
            sprSTCG_Sheet1.Cells[59, iRow].Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);

            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA) == false)
            {
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls) == false)
                {
                    iCol = 0;
                    foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                    {
                        // The test compares the list's total count, not the current index, with
                        // RowCount - 1, adding one row per pass while it holds. For example, with
                        // RowCount 3 and four entries, the first three passes raise RowCount to 6,
                        // the fourth adds none, and indices 0–3 all fit.
                        if (ITR6.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                        {
                            sprSTCG4_Sheet1.RowCount += 1;
                        }

                        // Here iCol is the row index on sprSTCG4, starting at row 0, and columns
                        // 0–9 hold one DTAA entry each.
                        sprSTCG4_Sheet1.Cells[iCol, 0].Text = Conversions.ToString(item.DTAAamt);
                        sprSTCG4_Sheet1.Cells[iCol, 1].Text = item.ItemNoincl;
                        sprSTCG4_Sheet1.Cells[iCol, 2].Text = item.CountryName;
                        sprSTCG4_Sheet1.Cells[iCol, 3].Text = item.CountryCodeExcludingIndia;
                        sprSTCG4_Sheet1.Cells[iCol, 4].Text = item.DTAAarticle;
                        sprSTCG4_Sheet1.Cells[iCol, 5].Text = Conversions.ToString(item.RateAsPerTreaty);
                        // The comparison is case-sensitive, so only an exact "Y" shows "Yes". Any
                        // other value, including null, shows "No".
                        sprSTCG4_Sheet1.Cells[iCol, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(item.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                        sprSTCG4_Sheet1.Cells[iCol, 7].Text = item.SecITAct;
                        sprSTCG4_Sheet1.Cells[iCol, 8].Text = Conversions.ToString(item.RateAsPerITAct);
                        sprSTCG4_Sheet1.Cells[iCol, 9].Text = Conversions.ToString(item.ApplicableRate);
                        iCol += 1;
                    }
                }
            }

            // The non-taxable DTAA total is copied into sprSTCG row 60, column 4 by re-reading the
            // text box through Conversion.Val, so a blank or non-numeric value becomes "0" there.
            txtTotalAmtNotTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
            txtTotalAmtTaxUsDTAAStcg.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);
            sprSTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(Conversion.Val(txtTotalAmtNotTaxUsDTAAStcg.Text));
            txtTotalCGSTCG.Text = Conversions.ToString(ITR6.ScheduleCG.ShortTermCapGain.TotalSTCG);

            if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares) == false)
            {
                if (Information.IsNothing(ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls) == false)
                {
                    foreach (var item in ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                    {
                        // Buy-back loss entries are placed by rate code: STL20 in row 66, STL30 in
                        // row 67 and STLAR in row 68, all in column 4. Other codes are skipped,
                        // and a repeated code leaves the last amount. These cells are set through
                        // Value rather than Text.
                        if (Operators.CompareString(item.Rate, "STL20", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[66, iRow].Value = item.Amount;
                        }

                        if (Operators.CompareString(item.Rate, "STL30", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[67, iRow].Value = item.Amount;
                        }

                        if (Operators.CompareString(item.Rate, "STLAR", false) == 0)
                        {
                            sprSTCG_Sheet1.Cells[68, iRow].Value = item.Amount;
                        }
                    }
                }

                // The buy-back total goes to row 65 whenever the buy-back section exists, even
                // when its detail list is null.
                sprSTCG_Sheet1.Cells[65, iRow].Value = ITR6.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
            }

            // Running these two handlers last lets them work on the DTAA rows just loaded into
            // sprSTCG4.
            sprSTCG4_Change(null, null);
            btnSTCG4_Click(null, null);
        }
    }
}
