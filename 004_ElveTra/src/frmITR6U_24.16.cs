/*
 * Copies the long-term capital gain part of an ITR-6 JSON object model into this form's grids,
 * text boxes and detail tables. Each land-or-building sale gets its own column in
 * sprLTCGLand_Sheet1, starting at column 4 and advanced through the form field i. The
 * single-valued categories all go into column 4 of sprLTCG_Sheet1, and DTAA entries go down the
 * rows of sprDeduct9_Sheet1 through the form field j. Repeating child items are added as new rows
 * to the form's DataTables, each stamped with TPITRMod1's assessee number and AY and the literal
 * "ITR-6". Once the values are in place, sprDeduct9_Change and btnLTCG9_Click are invoked with
 * null sender and arguments.
 */
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR6U_24 : System.Windows.Forms.Form
    {
        private void ImportLTCG23(ref BriteRex.API21.ITR6U_24MainJson.ITRJSon.ITR6JSon ITR6)
        {
            // col is fixed at 4 and used by every write to sprLTCG_Sheet1, while i, a form field,
            // is reset to 4 so the first land record lands in column 4 of the land sheet.
            int col = 4;
            i = 4;
            // When ScheduleCG is null nothing is written and neither trailing handler is called;
            // when only LongTermCapGain is null, the totals at the end are still filled and both
            // handlers still run.
            if (ITR6.ScheduleCG is not null)
            {
                if (ITR6.ScheduleCG.LongTermCapGain is not null)
                {
                    // Both the container and its detail list must be non-null before iterating.
                    // Each sale then fills one column, and that column's index feeds the Col1
                    // value of the child rows created for it.
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild is not null && ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls is not null)
                    {
                        foreach (var land in ITR6.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                        {
                            {
                                var withBlock = sprLTCGLand_Sheet1;
                                // The land sheet widens by one column whenever the cursor reaches
                                // the current ColumnCount, and SprLandWidth is run on the sheet
                                // after each added column. For example, with ColumnCount 5 the
                                // first sale fits in column 4, and the second sale (i = 5) raises
                                // ColumnCount to 6 before writing.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    withBlock.ColumnCount = withBlock.ColumnCount + 1;
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }

                                // Rows 2–4 and 6–11 of the current column take the consideration,
                                // valuation, cost and deduction figures in the order the JSON
                                // gives them. Rows 5, 12 and 13 are filled further down or left
                                // alone here.
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(land.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(land.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(land.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(land.AquisitCost);
                                sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(land.AquisitCostIndex);
                                sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(land.ImproveCost);
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(land.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(land.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(land.Balance);
                                // Improvement-cost details are not written to the sheet; each one
                                // becomes a row in dtLTCG_Improve, keyed back to its sale by Col1.
                                if (land.CostOfImprovements is not null && land.CostOfImprovements.CostOfImprovementsDtls is not null)
                                {
                                    foreach (var improve in land.CostOfImprovements.CostOfImprovementsDtls)
                                    {
                                        {
                                            var withBlock1 = dtLTCG_Improve;
                                            var newRow = withBlock1.NewRow();
                                            // Every detail row carries the assessee number and AY
                                            // from TPITRMod1, so rows for different assessees or
                                            // years can share the same table.
                                            newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            newRow["AY"] = TPITRMod1.strAY;
                                            // The Description comes from the Tag of row 8 in label
                                            // column 3, which is the same for every sale, unlike
                                            // the exemption and buyer rows below, which read the
                                            // Tag of the data column i.
                                            newRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[8, 3].Tag);
                                            // Col1 turns the sheet column into a 1-based sale
                                            // number: column 4 gives 1, and the third sale in
                                            // column 6 gives 3. This is how a detail row is
                                            // matched to its column.
                                            newRow["Col1"] = i - 3;
                                            newRow["Col2"] = improve.ImproveCost;
                                            newRow["Col3"] = improve.ImproveDate;
                                            newRow["Col4"] = improve.CostOfImpIndex;
                                            newRow["ITRType"] = "ITR-6";
                                            withBlock1.Rows.Add(newRow);
                                        }
                                    }
                                }

                                // A date is written only when it is present and Information.IsDate
                                // accepts it. It is then reformatted as dd/MM/yyyy, and otherwise
                                // the cell keeps whatever text it already had.
                                if (land.DateofPurchase is not null && Information.IsDate(land.DateofPurchase))
                                {
                                    sprLTCGLand_Sheet1.Cells[15, i].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(land.DateofPurchase), "dd/MM/yyyy");
                                }

                                if (land.DateofSale is not null && Information.IsDate(land.DateofSale))
                                {
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Microsoft.VisualBasic.Strings.Format(Conversions.ToDate(land.DateofSale), "dd/MM/yyyy");
                                }

                                // Each section-54 exemption entry is appended to dtLTCG_LandDed.
                                // The grand total goes into row 12 whenever the exemption object
                                // exists, even if its detail list is null.
                                if (land.ExemptionOrDednUs54 is not null)
                                {
                                    if (land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                                    {
                                        foreach (var exemption in land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                        {
                                            {
                                                var withBlock2 = dtLTCG_LandDed;
                                                var newRow = withBlock2.NewRow();
                                                newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                                newRow["AY"] = TPITRMod1.strAY;
                                                // The Description is the Tag of row 12 in the
                                                // current column, read before row 12's Text is
                                                // overwritten with the grand total; changing Text
                                                // does not change Tag.
                                                newRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[12, i].Tag);
                                                newRow["Col1"] = i - 3;
                                                newRow["Col2"] = exemption.ExemptionSecCode;
                                                newRow["Col3"] = exemption.ExemptionAmount;
                                                newRow["ITRType"] = "ITR-6";
                                                withBlock2.Rows.Add(newRow);
                                            }
                                        }
                                    }

                                    sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(land.ExemptionOrDednUs54.ExemptionGrandTotal);
                                }

                                // Row 13 receives the capital gain for this sale whether or not
                                // exemption data was present.
                                sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(land.CapgainonAssets);
                                // Each buyer or transferee of the property becomes a row in
                                // dtLTCG_Land, with the state code passed through
                                // TPITRMod1.DecodeState before it is stored in Col9.
                                if (land.TrnsfImmblPrprty is not null && land.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls is not null)
                                {
                                    foreach (var buyer in land.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                    {
                                        {
                                            var withBlock3 = dtLTCG_Land;
                                            var newRow = withBlock3.NewRow();
                                            newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            newRow["AY"] = TPITRMod1.strAY;
                                            newRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCGLand_Sheet1.Cells[14, i].Tag);
                                            newRow["Col1"] = i - 3;
                                            newRow["Col2"] = buyer.NameOfBuyer;
                                            newRow["Col3"] = buyer.PANofBuyer;
                                            newRow["Col4"] = buyer.AaadhaarOfBuyer;
                                            newRow["Col5"] = buyer.PercentageShare;
                                            newRow["Col6"] = buyer.Amount;
                                            newRow["Col7"] = buyer.AddressOfProperty;
                                            newRow["Col8"] = buyer.PinCode;
                                            newRow["Col9"] = TPITRMod1.DecodeState(buyer.StateCode);
                                            newRow["ITRType"] = "ITR-6";
                                            withBlock3.Rows.Add(newRow);
                                        }
                                    }
                                }

                                // The column cursor advances once per sale, after all of that
                                // sale's child rows have been stamped with the current i - 3.
                                // Moving this increment earlier would shift every Col1 value by
                                // one.
                                i += 1;
                            }
                        }
                    }

                    // Slump-sale figures fill rows 1–5 of column col in sprLTCG_Sheet1; nothing is
                    // written if the object is null.
                    if (ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg is not null)
                    {
                        sprLTCG_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);
                    }

                    // For bonds and debentures, the consideration and balance are written whenever
                    // the object exists. The section-48 deduction rows 9–12 are filled only when
                    // DeductSec48 is also non-null, otherwise they keep their previous text.
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr is not null)
                    {
                        sprLTCG_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                        if (ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 is not null)
                        {
                            sprLTCG_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                    }

                    // The proviso-112 block follows the same layout as the bonds block, ten rows
                    // lower: consideration in row 17, deductions in rows 19–22 and balance in row
                    // 23.
                    if (ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable is not null && ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls is not null)
                    {
                        sprLTCG_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                        if (ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 is not null)
                        {
                            sprLTCG_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                    }

                    // Only the capital-gain totals of the 112A equity sales are imported, into row
                    // 40 for residents and row 74 for NRIs, and no per-share detail is read.
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A is not null)
                    {
                        sprLTCG_Sheet1.Cells[40, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
                    }

                    if (ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48 is not null)
                    {
                        sprLTCG_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                    }

                    if (ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115 is not null && ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls is not null)
                    {
                        // Every NRI section 112/115 entry writes to the same cells of column col,
                        // so with several entries the values of the last one are what remain in
                        // rows 45–57.
                        foreach (var nri in ITR6.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                        {
                            // The section code is assigned through Value rather than Text, so the
                            // cell receives the object as it is instead of a converted string.
                            sprLTCG_Sheet1.Cells[45, col].Value = nri.SectionCode;
                            sprLTCG_Sheet1.Cells[47, col].Text = Conversions.ToString(nri.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[48, col].Text = Conversions.ToString(nri.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[49, col].Text = Conversions.ToString(nri.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[50, col].Text = Conversions.ToString(nri.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[51, col].Text = Conversions.ToString(nri.FullConsideration);
                            if (nri.DeductSec48 is not null)
                            {
                                sprLTCG_Sheet1.Cells[53, col].Text = Conversions.ToString(nri.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[54, col].Text = Conversions.ToString(nri.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[55, col].Text = Conversions.ToString(nri.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[56, col].Text = Conversions.ToString(nri.DeductSec48.TotalDedn);
                            }

                            sprLTCG_Sheet1.Cells[57, col].Text = Conversions.ToString(nri.BalanceCG);
                        }
                    }

                    if (ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A is not null)
                    {
                        sprLTCG_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
                    }

                    // The block for assets not covered above fills rows 77–89. It follows the same
                    // pattern as the NRI entry, with consideration in rows 77–81, section-48
                    // deductions in rows 83–86 and the balance in row 87.
                    if (ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA is not null)
                    {
                        sprLTCG_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[78, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
                        if (ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48 is not null)
                        {
                            sprLTCG_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);
                        if (ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54 is not null)
                        {
                            if (ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls is not null)
                            {
                                // Exemption entries for this block go to dtLTCG_9dDed. Unlike the
                                // land exemptions they have no column index: Col1 holds the
                                // section code and Col2 the amount.
                                foreach (var exemptionNA in ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    {
                                        var withBlock4 = dtLTCG_9dDed;
                                        var newRow = withBlock4.NewRow();
                                        newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        newRow["AY"] = TPITRMod1.strAY;
                                        newRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[88, col].Tag);
                                        newRow["Col1"] = exemptionNA.ExemptionSecCode;
                                        newRow["Col2"] = exemptionNA.ExemptionAmount;
                                        newRow["ITRType"] = "ITR-6";
                                        withBlock4.Rows.Add(newRow);
                                    }
                                }
                            }

                            // As with land exemptions, the grand total is written to row 88
                            // whenever the exemption object exists, after the detail rows have
                            // read that cell's Tag.
                            sprLTCG_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        sprLTCG_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
                    }

                    // A null flag is coalesced to an empty string so it falls to the default
                    // branch. "Y" maps to "Yes", "N" or "No" map to "No", and any other value,
                    // including null, clears the cell.
                    switch (ITR6.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
                    {
                        case "Y":
                            {
                                sprLTCG_Sheet1.Cells[80, col].Text = "Yes";
                                break;
                            }

                        case "N":
                        case "No":
                            {
                                sprLTCG_Sheet1.Cells[80, col].Text = "No";
                                break;
                            }

                        default:
                            {
                                sprLTCG_Sheet1.Cells[80, col].Text = "";
                                break;
                            }
                    }

                    // Each previous-year unutilized capital gain entry becomes a row in
                    // dtLTCG_DeemedInc, with the year of transfer, section claimed, year of
                    // acquisition and the utilized and unutilized amounts in Col1–Col5.
                    if (ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg is not null && ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls is not null)
                    {
                        foreach (var unutilized in ITR6.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                        {
                            {
                                var withBlock5 = dtLTCG_DeemedInc;
                                var newRow = withBlock5.NewRow();
                                newRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                newRow["AY"] = TPITRMod1.strAY;
                                newRow["Description"] = RuntimeHelpers.GetObjectValue(sprLTCG_Sheet1.Cells[98, col].Tag);
                                newRow["Col1"] = unutilized.PrvYrInWhichAsstTrnsfrd;
                                newRow["Col2"] = unutilized.SectionClmd;
                                newRow["Col3"] = unutilized.YrInWhichAssetAcq;
                                newRow["Col4"] = unutilized.AmtUtilized;
                                newRow["Col5"] = unutilized.AmtUnutilized;
                                newRow["ITRType"] = "ITR-6";
                                withBlock5.Rows.Add(newRow);
                            }
                        }
                    }

                    // The deemed-gain and pass-through totals in rows 92–97 are written
                    // unconditionally once LongTermCapGain exists.
                    sprLTCG_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[94, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[95, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
                    sprLTCG_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                    sprLTCG_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
                    if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA is not null && ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls is not null)
                    {
                        // j is a form field and is reset to 0 here, so DTAA entries are written
                        // from the top row of sprDeduct9_Sheet1 downward, one row per entry.
                        j = 0;
                        foreach (var dtaa in ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                        {
                            {
                                var withBlock6 = sprDeduct9_Sheet1;
                                // While the total entry count is at least RowCount - 1, the grid
                                // gains one row per iteration. For example, with 3 entries and
                                // RowCount 2 it grows to 3, then 4, then 5, checking 3 >= 1, 3 >=
                                // 2 and 3 >= 3 in turn.
                                if (ITR6.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                                    withBlock6.RowCount = withBlock6.RowCount + 1;
                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(dtaa.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = dtaa.ItemNoincl;
                                sprDeduct9_Sheet1.Cells[j, 2].Text = dtaa.CountryName;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = dtaa.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = dtaa.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(dtaa.RateAsPerTreaty);
                                // The comparison is binary, so only an exact "Y" becomes "Yes".
                                // Any other value, including "y" or null, becomes "No".
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(dtaa.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = dtaa.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(dtaa.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(dtaa.ApplicableRate);
                                j += 1;
                            }
                        }
                    }

                    txtTotalAmtNotTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                    txtTotalAmtTaxUsDTAALtcg.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    // Row 98 of column 4 is given the numeric value of the not-taxable DTAA total,
                    // parsed back from the text box with Conversion.Val, which yields 0 for text
                    // that does not start with a number.
                    sprLTCG_Sheet1.Cells[98, 4].Value = Conversion.Val(txtTotalAmtNotTaxUsDTAALtcg.Text);
                    txtTotalLTCG.Text = Conversions.ToString(ITR6.ScheduleCG.LongTermCapGain.TotalLTCG);
                }

                // These capital-gain totals sit outside the LongTermCapGain check, so they are
                // filled whenever ScheduleCG exists.
                txtTotalCG.Text = Conversions.ToString(ITR6.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR6.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR6.ScheduleCG.IncChargeableHeadCapGain);
                // Both handlers are called with null sender and event arguments only after every
                // grid, table and text box above has been filled, so they run against the imported
                // values. Moving these calls earlier would make them see partly loaded data.
                sprDeduct9_Change(null, null);
                btnLTCG9_Click(null, null);
            }
        }
    }
}
