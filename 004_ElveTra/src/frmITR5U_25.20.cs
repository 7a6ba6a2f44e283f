/*
 * Copies the short-term capital gain part of a parsed ITR-5 JSON object into this form's grids,
 * text boxes and detail DataTables. The method walks ScheduleCG.ShortTermCapGain section by
 * section. Each land or building sale gets its own column in the land sheet, and its exemption and
 * buyer lists become DataTable rows tagged with that column's number. Other sections write to
 * fixed cells on the main STCG sheet, and treaty (DTAA) entries fill the STCG4 grid one row each.
 * The form field i is reused as the column or row counter in each section, and the STCG4 handlers
 * are called last so they see the imported values.
 */
using System.ComponentModel;
using System.Data;
using FarPoint.Win.Spread.CellType;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using FarPoint.Win.Spread;
using BriteRex.API21;

namespace ElveTra
{
	public partial class frmITR5U_25
	{
        /// <summary>
        /// ITR5 is passed by ref but only read here. Every section checks its own object for null
        /// before use, so a return missing one schedule still imports the rest.
        /// </summary>
        private void ImportShortTermCapGain(ref BriteRex.API21.ITR5U_25MainJson.ITRJson.ITR5Json ITR5)
        {
            // With no ScheduleCG nothing is written and the two STCG4 handlers at the end are not
            // called either.
            if (!object.ReferenceEquals(ITR5.ScheduleCG, null))
            {
                // When ShortTermCapGain is null, all cell filling is skipped, but the STCG4
                // handlers after this block still run.
                if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain, null))
                {
                    // Land and building sales are imported only when both the wrapper and its
                    // detail list exist. Otherwise the land sheet is left as it was.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild, null) && !object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls, null))
                    {
                        // Property columns start at index 4, so the first sale goes to column 4.
                        // Each row added to the detail tables records i - 3 as its property
                        // number, so column 4 becomes 1, column 5 becomes 2, and so on.
                        i = 4;

                        foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            // A return with more sales than the sheet has columns widens the sheet
                            // one column at a time. TPITRMod1.SprLandWidth is given the sheet
                            // after each added column.
                            if (i >= sprSTCGLand_Sheet1.ColumnCount)
                            {
                                sprSTCGLand_Sheet1.ColumnCount += 1;
                                TPITRMod1.SprLandWidth(sprSTCGLand_Sheet1);
                            }
                            // Amounts go into fixed rows of the current column. Row 5 is skipped
                            // here, and row 12 is filled below as a button cell.
                            // Conversions.ToString turns each value into the cell's text.
                            sprSTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(tmpData.FullConsideration);
                            sprSTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(tmpData.PropertyValuation);
                            sprSTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(tmpData.FullConsideration50C);
                            sprSTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(tmpData.Reduction48iii);
                            sprSTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(tmpData.AquisitCost);
                            sprSTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(tmpData.ImproveCost);
                            sprSTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(tmpData.ExpOnTrans);
                            sprSTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(tmpData.TotalDedn);

                            sprSTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(tmpData.Balance);

                            // Information.IsDate guards both dates. A missing or unreadable date
                            // leaves the cell as it was, and a valid one is written as
                            // day/month/year.
                            if (Information.IsDate(tmpData.DateofPurchase))
                            {
                                sprSTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(tmpData.DateofPurchase), "dd/MM/yyyy");
                            }

                            if (Information.IsDate(tmpData.DateofSale))
                            {
                                sprSTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(tmpData.DateofSale), "dd/MM/yyyy");
                            }

                            // Section 54 exemptions are handled only when the exemption object
                            // exists. Its detail rows are optional within it.
                            if (!object.ReferenceEquals(tmpData.ExemptionOrDednUs54, null))
                            {
                                if (!object.ReferenceEquals(tmpData.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls, null))
                                {
                                    foreach (var tmpData2 in tmpData.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        // Each exemption line becomes one row in dtSTCG_LandDed.
                                        // The row is keyed by assessee number and assessment year,
                                        // labelled with the Tag of the row-12 cell, and linked to
                                        // its property by Col1. Example: the second property (i =
                                        // 5) gets Col1 = 2.
                                        DataRow dtRow = dtSTCG_LandDed.NewRow();
                                        dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        dtRow["AY"] = TPITRMod1.strAY;
                                        dtRow["Description"] = sprSTCGLand_Sheet1.Cells[12, i].Tag;
                                        dtRow["Col1"] = i - 3;
                                        dtRow["Col2"] = tmpData2.ExemptionSecCode;
                                        dtRow["Col3"] = tmpData2.ExemptionAmount;
                                        dtRow["ITRType"] = "ITR-5";
                                        dtSTCG_LandDed.Rows.Add(dtRow);
                                    }
                                }

                                // The exemption cell becomes a button. Conversion.Val reads the
                                // grand total, and a missing or non-numeric total reads as 0. A
                                // zero total shows the caption "Details"; otherwise the number is
                                // the caption. Example: a total of 150000 gives the caption
                                // "150000".
                                var objButton = new ButtonCellType();
                                if (Conversion.Val(tmpData.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                {
                                    objButton.Text = "Details";
                                }
                                else
                                {
                                    objButton.Text = Conversions.ToString(Conversion.Val(tmpData.ExemptionOrDednUs54.ExemptionGrandTotal));
                                }

                                // The numeric total is stored as the cell's Value as well as in
                                // the caption, and the button cell type is set after it.
                                sprSTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(tmpData.ExemptionOrDednUs54.ExemptionGrandTotal);
                                sprSTCGLand_Sheet1.Cells[12, i].CellType = objButton;
                            }

                            // Row 13 takes the capital gain on the property as given in the JSON.
                            // It is not worked out from the rows above.
                            sprSTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(tmpData.CapgainonAssets);

                            // Buyer details are read only when both the transfer object and its
                            // list exist. A sale with several buyers adds one dtSTCG_Land row per
                            // buyer, all carrying the same property number.
                            if (!object.ReferenceEquals(tmpData.TrnsfImmblPrprty, null) && !object.ReferenceEquals(tmpData.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls, null))
                            {
                                foreach (var tmpData2 in tmpData.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                {
                                    DataRow dtRow = dtSTCG_Land.NewRow();

                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    // The row-14 cell's Tag labels these rows, so they are told
                                    // apart from the exemption rows, which use the row-12 Tag.
                                    dtRow["Description"] = sprSTCGLand_Sheet1.Cells[14, i].Tag;
                                    dtRow["Col1"] = i - 3;
                                    dtRow["Col2"] = tmpData2.NameOfBuyer;
                                    dtRow["Col3"] = tmpData2.PANofBuyer;
                                    // The buyer's Aadhaar and the pin code are passed through
                                    // TPITRMod1.TrimSpaces, and the pin is first turned into a
                                    // string. The state code is stored only after
                                    // TPITRMod1.DecodeState converts it.
                                    dtRow["Col4"] = TPITRMod1.TrimSpaces(tmpData2.AaadhaarOfBuyer);
                                    dtRow["Col5"] = tmpData2.PercentageShare;
                                    dtRow["Col6"] = tmpData2.Amount;
                                    dtRow["Col7"] = tmpData2.AddressOfProperty;
                                    dtRow["Col8"] = TPITRMod1.TrimSpaces(Conversions.ToString(tmpData2.PinCode));
                                    dtRow["Col9"] = TPITRMod1.DecodeState(tmpData2.StateCode);
                                    dtRow["ITRType"] = "ITR-5";
                                    dtSTCG_Land.Rows.Add(dtRow);
                                }
                            }
                            // i advances once per sale whether or not that sale had exemptions or
                            // buyers. This keeps the columns and the Col1 numbers in step.
                            i += 1;
                        }
                    }

                    // Slump sale figures go to rows 1 to 3 of column 4 on the main STCG sheet.
                    sprSTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.FullConsideration);
                    sprSTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.NetWorthOfDivision);
                    sprSTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SlumpSaleInStcg.CapgainonAssets);

                    // Every EquityMFonSTT entry writes the same cells. If the list has more than
                    // one entry, the last entry's values are the ones left on the sheet.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT, null))
                    {
                        foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.EquityMFonSTT)
                        {
                            // A null section code is matched as an empty string and falls to the
                            // default case, which clears the section caption. Only the codes "1A"
                            // and "5AD1biip" get a caption.
                            switch (tmpData.MFSectionCode ?? "")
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

                            // The _BE detail block fills column 4 and the other detail block fills
                            // column 5, using the same row layout (5 and 7 to 14; row 6 is not
                            // written). Either block may be absent on its own.
                            if (!object.ReferenceEquals(tmpData.EquityMFonSTTDtls_BE, null))
                            {
                                sprSTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.FullConsideration);
                                // Without DeductSec48 the deduction rows 7 to 11 keep their old
                                // contents, while the consideration, balance, loss and gain rows
                                // are still written.
                                if (!object.ReferenceEquals(tmpData.EquityMFonSTTDtls_BE.DeductSec48, null))
                                {
                                    sprSTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.DeductSec48.Reduction48iii);
                                    sprSTCG_Sheet1.Cells[8, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.DeductSec48.TotalDedn);
                                }
                                sprSTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.BalanceCG);
                                sprSTCG_Sheet1.Cells[13, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[14, 4].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls_BE.CapgainonAssets);
                            }

                            if (!object.ReferenceEquals(tmpData.EquityMFonSTTDtls, null))
                            {
                                sprSTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.FullConsideration);
                                if (!object.ReferenceEquals(tmpData.EquityMFonSTTDtls.DeductSec48, null))
                                {
                                    sprSTCG_Sheet1.Cells[7, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.DeductSec48.Reduction48iii);
                                    sprSTCG_Sheet1.Cells[8, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.DeductSec48.AquisitCost);
                                    sprSTCG_Sheet1.Cells[9, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.DeductSec48.ImproveCost);
                                    sprSTCG_Sheet1.Cells[10, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.DeductSec48.ExpOnTrans);
                                    sprSTCG_Sheet1.Cells[11, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.DeductSec48.TotalDedn);
                                }
                                sprSTCG_Sheet1.Cells[12, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.BalanceCG);
                                sprSTCG_Sheet1.Cells[13, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.LossSec94of7Or94of8);
                                sprSTCG_Sheet1.Cells[14, 5].Text = Conversions.ToString(tmpData.EquityMFonSTTDtls.CapgainonAssets);
                            }
                        }
                    }

                    // The four NRI STT amounts go to rows 16 to 19 of column 4.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl, null))
                    {
                        sprSTCG_Sheet1.Cells[16, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaid);
                        sprSTCG_Sheet1.Cells[17, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferBE);
                        sprSTCG_Sheet1.Cells[18, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTPaidTransferAE);
                        sprSTCG_Sheet1.Cells[19, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRITransacSec48Dtl.NRItaxSTTNotPaid);
                    }

                    // Section 115AD securities use rows 22 to 35 of column 4, with deductions in
                    // rows 28 to 32. Row 27 is not written.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD, null))
                    {
                        sprSTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[24, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[25, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[26, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.FullConsideration);
                        if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48, null))
                        {
                            sprSTCG_Sheet1.Cells[28, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[29, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[30, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[31, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[32, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[33, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.BalanceCG);
                        sprSTCG_Sheet1.Cells[34, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[35, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.NRISecur115AD.CapgainonAssets);
                    }

                    // Other assets use rows 38 to 53, with deductions in rows 44 to 48. The
                    // unutilized-gain flag in row 54 is set only inside this block, so the flag is
                    // not imported when SaleOnOtherAssets is null.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets, null))
                    {
                        sprSTCG_Sheet1.Cells[38, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdRecvUnqshr);
                        sprSTCG_Sheet1.Cells[39, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FairMrktValueUnqshr);
                        sprSTCG_Sheet1.Cells[40, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdSec50CA);
                        sprSTCG_Sheet1.Cells[41, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullValueConsdOthUnqshr);
                        sprSTCG_Sheet1.Cells[42, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.FullConsideration);
                        if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48, null))
                        {
                            sprSTCG_Sheet1.Cells[44, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.Reduction48iii);
                            sprSTCG_Sheet1.Cells[45, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.AquisitCost);
                            sprSTCG_Sheet1.Cells[46, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ImproveCost);
                            sprSTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.ExpOnTrans);
                            sprSTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeductSec48.TotalDedn);
                        }

                        sprSTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.BalanceCG);
                        sprSTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.LossSec94of7Or94of8);
                        sprSTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.DeemedSTCGDeprAsset);

                        if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54, null))
                        {
                            if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls, null))
                            {
                                // i is reset and counts the entries here, but the rows are not
                                // placed by it. These rows carry no property number and are linked
                                // to the row-52 cell only through its Tag in Description.
                                i = 0;

                                foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    DataRow dtRow = dtSTCG_6FDed.NewRow();
                                    dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtRow["AY"] = TPITRMod1.strAY;
                                    dtRow["Description"] = sprSTCG_Sheet1.Cells[52, 4].Tag;
                                    dtRow["Col1"] = tmpData.ExemptionSecCode;
                                    dtRow["Col2"] = tmpData.ExemptionAmount;
                                    dtRow["ITRType"] = "ITR-5";
                                    dtSTCG_6FDed.Rows.Add(dtRow);
                                    i += 1;
                                }
                            }
                            // The row-52 text is set first. The Value and button type assigned
                            // below then show the same total as a button.
                            sprSTCG_Sheet1.Cells[52, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);

                            var objButton = new ButtonCellType();
                            // Same caption rule as for the land exemptions: a total that
                            // Conversion.Val reads as 0 shows "Details", and any other total shows
                            // the number.
                            if (Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                            {
                                objButton.Text = "Details";
                            }
                            else
                            {
                                objButton.Text = Conversions.ToString(Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal));
                            }

                            sprSTCG_Sheet1.Cells[52, 4].Value = Conversion.Val(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.ExemptionOrDednUs54.ExemptionGrandTotal);
                            sprSTCG_Sheet1.Cells[52, 4].CellType = objButton;
                        }
                        sprSTCG_Sheet1.Cells[53, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.SaleOnOtherAssets.CapgainonAssets);

                        // A null flag matches as an empty string and clears the cell. Only exactly
                        // "Y" or "N" gives "Yes" or "No".
                        switch (ITR5.ScheduleCG.ShortTermCapGain.UnutilizedStcgFlag ?? "")
                        {
                            case "Y":
                                {
                                    sprSTCG_Sheet1.Cells[54, 4].Text = "Yes";
                                    break;
                                }
                            case "N":
                                {
                                    sprSTCG_Sheet1.Cells[54, 4].Text = "No";
                                    break;
                                }

                            default:
                                {
                                    sprSTCG_Sheet1.Cells[54, 4].Text = "";
                                    break;
                                }
                        }
                    }

                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg, null))
                    {
                        // amt adds up the unutilized amounts from all previous-year rows using
                        // Conversion.Val, so non-numeric amounts count as 0. Example: rows of
                        // 10000 and 2500 make amt 12500, which becomes the button caption and the
                        // cell value.
                        double amt = 0;
                        if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls, null))
                        {
                            foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                            {
                                // One dtSTCG_DeemedCG row per previous-year entry, labelled with
                                // the row-55 cell's Tag.
                                DataRow dtRow = dtSTCG_DeemedCG.NewRow();

                                dtRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dtRow["AY"] = TPITRMod1.strAY;
                                dtRow["Description"] = sprSTCG_Sheet1.Cells[55, 4].Tag;
                                dtRow["Col1"] = tmpData.PrvYrInWhichAsstTrnsfrd;
                                dtRow["Col2"] = tmpData.SectionClmd;
                                dtRow["Col3"] = tmpData.YrInWhichAssetAcq;
                                dtRow["Col4"] = tmpData.AmtUtilized;
                                dtRow["Col5"] = tmpData.AmtUnutilized;
                                amt += Conversion.Val(tmpData.AmtUnutilized);
                                dtRow["ITRType"] = "ITR-5";
                                dtSTCG_DeemedCG.Rows.Add(dtRow);
                            }
                        }
                        // The button is built even when the detail list is null. In that case amt
                        // stays 0 and the caption is "Details".
                        var objButton = new ButtonCellType();
                        if (amt == 0)
                        {
                            objButton.Text = "Details";
                        }
                        else
                        {
                            objButton.Text = Conversions.ToString(amt);
                        }
                        sprSTCG_Sheet1.Cells[55, 4].Value = amt;
                        sprSTCG_Sheet1.Cells[55, 4].CellType = objButton;
                    }

                    // These deemed-gain and pass-through lines are written whenever
                    // ShortTermCapGain exists. They have no null checks of their own.
                    sprSTCG_Sheet1.Cells[56, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg);
                    // Row 57 gets the raw value through Value, while the rows around it get text
                    // through Conversions.ToString.
                    sprSTCG_Sheet1.Cells[57, 4].Value = ITR5.ScheduleCG.ShortTermCapGain.AmtDeemedStcg45iv;
                    sprSTCG_Sheet1.Cells[58, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtDeemedStcg);

                    // Pass-through short-term gains are split by rate into rows 60 to 63, and row
                    // 59 holds their total as given in the JSON.
                    sprSTCG_Sheet1.Cells[59, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG);
                    sprSTCG_Sheet1.Cells[60, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG15Per);
                    sprSTCG_Sheet1.Cells[61, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG20Per);
                    sprSTCG_Sheet1.Cells[62, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCG30Per);
                    sprSTCG_Sheet1.Cells[63, 4].Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.PassThrIncNatureSTCGAppRate);

                    // DTAA entries are written row by row into the STCG4 grid, starting again from
                    // row 0. i is reset to serve as the row index.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA, null) && !object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls, null))
                    {
                        i = 0;
                        foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            // Each pass adds a row while the entry count is at least RowCount - 1.
                            // A second check adds a row when i reaches the last row. Example:
                            // RowCount 3 and two entries. The first pass sees 2 >= 2 and grows to
                            // 4, and the second pass sees 2 >= 3 and adds nothing. Data lands in
                            // rows 0 and 1, leaving rows 2 and 3 after it.
                            if (ITR5.ScheduleCG.ShortTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprSTCG4_Sheet1.RowCount - 1)
                            {
                                sprSTCG4_Sheet1.RowCount += 1;
                            }
                            if (i >= sprSTCG4_Sheet1.RowCount - 1)
                            {
                                sprSTCG4_Sheet1.RowCount += 1;
                            }
                            sprSTCG4_Sheet1.Cells[i, 0].Text = Conversions.ToString(tmpData.DTAAamt);
                            sprSTCG4_Sheet1.Cells[i, 1].Text = tmpData.ItemNoincl;
                            // Column 2 holds the country as "name-code", and column 3 repeats the
                            // code alone.
                            sprSTCG4_Sheet1.Cells[i, 2].Text = tmpData.CountryName + "-" + tmpData.CountryCode;
                            sprSTCG4_Sheet1.Cells[i, 3].Text = tmpData.CountryCode;
                            sprSTCG4_Sheet1.Cells[i, 4].Text = tmpData.DTAAarticle;
                            sprSTCG4_Sheet1.Cells[i, 5].Text = Conversions.ToString(tmpData.RateAsPerTreaty);
                            // The flag is compared case-sensitively with "Y". Any other value,
                            // including null or "y", is shown as "No".
                            sprSTCG4_Sheet1.Cells[i, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(tmpData.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                            sprSTCG4_Sheet1.Cells[i, 7].Text = tmpData.SecITAct;
                            sprSTCG4_Sheet1.Cells[i, 8].Text = Conversions.ToString(tmpData.RateAsPerITAct);
                            sprSTCG4_Sheet1.Cells[i, 9].Text = Conversions.ToString(tmpData.ApplicableRate);
                            i += 1;
                        }
                    }

                    // Treaty totals and the total short-term gain go to text boxes rather than
                    // grid cells. The values are copied from the JSON, not recalculated.
                    txtSTCGNotChargeableToTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtNotTaxUsDTAAStcg);
                    txtSTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalAmtTaxUsDTAAStcg);

                    txtTotalCGSTCG.Text = Conversions.ToString(ITR5.ScheduleCG.ShortTermCapGain.TotalSTCG);

                    // Buy-back losses are placed by their rate code: STL20 goes to row 66, STL30
                    // to row 67 and STLAR to row 68. Other codes are ignored, and if a code
                    // appears twice the later amount overwrites the earlier.
                    if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares, null))
                    {
                        if (!object.ReferenceEquals(ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls, null))
                        {
                            foreach (var tmpData in ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                            {
                                if (Operators.CompareString(tmpData.Rate, "STL20", false) == 0)
                                {
                                    sprSTCG_Sheet1.Cells[66, 4].Value = tmpData.Amount;
                                }
                                if (Operators.CompareString(tmpData.Rate, "STL30", false) == 0)
                                {
                                    sprSTCG_Sheet1.Cells[67, 4].Value = tmpData.Amount;
                                }
                                if (Operators.CompareString(tmpData.Rate, "STLAR", false) == 0)
                                {
                                    sprSTCG_Sheet1.Cells[68, 4].Value = tmpData.Amount;
                                }
                            }
                        }
                        // The total in row 65 is written whenever the buy-back object exists, even
                        // if its detail list is null.
                        sprSTCG_Sheet1.Cells[65, 4].Value = ITR5.ScheduleCG.ShortTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }
                }
                // Both handlers are called with null sender and event arguments after all cells
                // are filled. They run whenever ScheduleCG is present, even when ShortTermCapGain
                // is not.
                sprSTCG4_Change(null, null);
                btnSTCG4_Click(null, null);
            }
        }
	}
}
