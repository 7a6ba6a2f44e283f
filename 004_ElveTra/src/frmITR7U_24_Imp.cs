/*
 * Loads the long-term capital gains schedule of an imported ITR-7 JSON return into this form, with
 * warning 1591 (missing XML comments) turned off for the file and restored at its end. ImportLTCG
 * walks ITR7.ScheduleCG.LongTermCapGain section by section. Scalar figures go into fixed cells of
 * the sprLTCGLand, sprLTCG and sprDeduct9 sheets and into text boxes. List-type details become
 * rows in the dtLTCG_* DataTables, each stamped with TPITRMod1's assessee number and assessment
 * year, a description taken from a sheet cell's Tag, and "ITR-7". After all values are placed, the
 * method runs the btnLTCG9 click handler.
 */
#pragma warning disable 1591
using System;
using System.Collections.Generic;
using System.Data;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Runtime.CompilerServices;
using static BriteRex.API21.ITR7U_24MainJson;
using SaleofLandBuildLtcgTypeJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson;
using CostOfImprovementsDtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildLtcgTypeJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson;
using ExemptionOrDednUs54DtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson;
using TrnsfImmblPrprtyDtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson;
using NRIOnSec112and115DtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson;
using UnutilizedCgPrvYrDtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson;
using NRIDTAADtlsJson = BriteRex.API21.ITR7U_24MainJson.ITR7Json.ScheduleCGJson.NRICgDTAAJson.NRIDTAADtlsJson;

namespace ElveTra
{

    public partial class frmITR7U_24
    {

        /// <summary>
        /// Takes the return by ref because the SaleofAssetNA exemption list can be replaced with
        /// whatever ImportCGDeduction hands back. Sections checked with IsNothing are skipped when
        /// absent; the other sections are read directly.
        /// </summary>
        private void ImportLTCG(ref ITR7Json ITR7)
        {
            // Counts land/building sales. Sale i fills sheet column i + 4, and its detail rows
            // carry i + 1 in Col1, so the first sale is column 4 and number 1.
            short i = 0;
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild))
            {
                // Improvement rows are rebuilt from the JSON on each import, so any rows already
                // in dtLTCG_Improve are discarded first.
                dtLTCG_Improve.Clear();
                foreach (SaleofLandBuildLtcgTypeJson impSaleofLandBuildDtls in ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Adds one column when the next sale's column would be past the last one. For
                    // example, with ColumnCount 5, sale 0 uses column 4, but sale 1 needs column
                    // 5, so ColumnCount becomes 6. TPITRMod1.SprLandWidth is then applied to the
                    // sheet.
                    if (i + 4 >= sprLTCGLand_Sheet1.ColumnCount)
                    {
                        sprLTCGLand_Sheet1.ColumnCount += 1;
                        TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                    }
                    // A date is written as dd/MM/yyyy text only when Information.IsDate accepts
                    // it; otherwise the cell keeps its previous text.
                    if (Information.IsDate(impSaleofLandBuildDtls.DateofPurchase)) sprLTCGLand_Sheet1.Cells[15, i + 4].Text = Strings.Format(Conversions.ToDate(impSaleofLandBuildDtls.DateofPurchase), "dd/MM/yyyy");
                    if (Information.IsDate(impSaleofLandBuildDtls.DateofSale)) sprLTCGLand_Sheet1.Cells[16, i + 4].Text = Strings.Format(Conversions.ToDate(impSaleofLandBuildDtls.DateofSale), "dd/MM/yyyy");
                    sprLTCGLand_Sheet1.Cells[2, i + 4].Value = impSaleofLandBuildDtls.FullConsideration;
                    sprLTCGLand_Sheet1.Cells[3, i + 4].Value = impSaleofLandBuildDtls.PropertyValuation;
                    sprLTCGLand_Sheet1.Cells[4, i + 4].Value = impSaleofLandBuildDtls.FullConsideration50C;
                    sprLTCGLand_Sheet1.Cells[6, i + 4].Value = impSaleofLandBuildDtls.AquisitCost;
                    sprLTCGLand_Sheet1.Cells[7, i + 4].Value = impSaleofLandBuildDtls.AquisitCostIndex;
                    sprLTCGLand_Sheet1.Cells[8, i + 4].Value = impSaleofLandBuildDtls.ImproveCost;
                    // Both the CostOfImprovements wrapper and its Dtls list must be present before
                    // any improvement rows are added.
                    if (!Information.IsNothing(impSaleofLandBuildDtls.CostOfImprovements) && !Information.IsNothing(impSaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls))
                    {
                        foreach (CostOfImprovementsDtlsJson impCostOfImprovementsDtls in impSaleofLandBuildDtls.CostOfImprovements.CostOfImprovementsDtls)
                        {
                            // Each improvement entry becomes one row linked to its sale by Col1 =
                            // i + 1, holding cost, date and indexed cost in Col2 to Col4.
                            var NewRow = dtLTCG_Improve.NewRow();
                            NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            NewRow["AY"] = TPITRMod1.strAY;
                            NewRow["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
                            NewRow["Col1"] = i + 1;
                            NewRow["Col2"] = impCostOfImprovementsDtls.ImproveCost;
                            NewRow["Col3"] = impCostOfImprovementsDtls.ImproveDate;
                            NewRow["Col4"] = impCostOfImprovementsDtls.CostOfImpIndex;
                            NewRow["ITRType"] = "ITR-7";
                            dtLTCG_Improve.Rows.Add(NewRow);
                        }
                    }
                    sprLTCGLand_Sheet1.Cells[9, i + 4].Value = impSaleofLandBuildDtls.ExpOnTrans;
                    sprLTCGLand_Sheet1.Cells[10, i + 4].Value = impSaleofLandBuildDtls.TotalDedn;
                    // Conversion.Val turns the Balance value into a number, and any non-numeric
                    // text becomes 0.
                    sprLTCGLand_Sheet1.Cells[11, i + 4].Value = Conversion.Val(impSaleofLandBuildDtls.Balance);
                    short j = 0;
                    if (!Information.IsNothing(impSaleofLandBuildDtls.ExemptionOrDednUs54))
                    {
                        if (!Information.IsNothing(impSaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                            // Each section 54 exemption entry becomes a dtLTCG_LandDed row holding
                            // the section code and amount, linked to the sale by Col1.
                            foreach (ExemptionOrDednUs54DtlsJson impExemptionOrDednUs54Dtls in impSaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                var NewRow = dtLTCG_LandDed.NewRow();
                                NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                NewRow["AY"] = TPITRMod1.strAY;
                                NewRow["Description"] = sprLTCGLand_Sheet1.Cells[12, i + 4].Tag;
                                NewRow["Col1"] = i + 1;
                                NewRow["Col2"] = impExemptionOrDednUs54Dtls.ExemptionSecCode;
                                NewRow["Col3"] = impExemptionOrDednUs54Dtls.ExemptionAmount;
                                NewRow["ITRType"] = "ITR-7";
                                dtLTCG_LandDed.Rows.Add(NewRow);
                                j = (short)(j + 1);
                            }
                        }
                        // Row 12 of the sale's column becomes a button cell. Its caption is
                        // "Details" when the exemption grand total is 0, or empty or non-numeric,
                        // since Val gives 0 then. Otherwise the caption is the total itself, so a
                        // total of 150000 reads "150000". The numeric total is also stored as the
                        // cell value.
                        FarPoint.Win.Spread.CellType.ButtonCellType obj = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        if (Conversion.Val(impSaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                        {
                            obj.Text = "Details";
                        }
                        else
                        {
                            obj.Text = Conversions.ToString(Conversion.Val(impSaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }
                        sprLTCGLand_Sheet1.Cells[12, i + 4].Value = Conversion.Val(impSaleofLandBuildDtls.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprLTCGLand_Sheet1.Cells[12, i + 4].CellType = obj;
                    }
                    sprLTCGLand_Sheet1.Cells[13, i + 4].Text = Conversions.ToString(impSaleofLandBuildDtls.CapgainonAssets);
                    j = 0;
                    // Transfer-of-property entries become dtLTCG_Land rows with buyer name, PAN,
                    // Aadhaar, share, amount, address, PIN and decoded state in Col2 to Col9.
                    if (!Information.IsNothing(impSaleofLandBuildDtls.TrnsfImmblPrprty))
                    {
                        foreach (TrnsfImmblPrprtyDtlsJson impTrnsfImmblPrprtyDtls in impSaleofLandBuildDtls.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            var NewRow = dtLTCG_Land.NewRow();
                            NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            NewRow["AY"] = TPITRMod1.strAY;
                            NewRow["Description"] = sprLTCGLand_Sheet1.Cells[14, i + 4].Tag;
                            NewRow["Col1"] = i + 1;
                            NewRow["Col2"] = impTrnsfImmblPrprtyDtls.NameOfBuyer;
                            NewRow["Col3"] = impTrnsfImmblPrprtyDtls.PANofBuyer;
                            NewRow["Col4"] = impTrnsfImmblPrprtyDtls.AaadhaarOfBuyer;
                            NewRow["Col5"] = impTrnsfImmblPrprtyDtls.PercentageShare;
                            NewRow["Col6"] = impTrnsfImmblPrprtyDtls.Amount;
                            NewRow["Col7"] = impTrnsfImmblPrprtyDtls.AddressOfProperty;
                            NewRow["Col8"] = impTrnsfImmblPrprtyDtls.PinCode;
                            // The state code is stored after passing through
                            // TPITRMod1.DecodeState, not as it came in the JSON.
                            NewRow["Col9"] = TPITRMod1.DecodeState(impTrnsfImmblPrprtyDtls.StateCode);
                            NewRow["ITRType"] = "ITR-7";
                            dtLTCG_Land.Rows.Add(NewRow);
                            j = (short)(j + 1);
                        }
                    }
                    // Moving to the next sale shifts every later write for it one sheet column to
                    // the right.
                    i = (short)(i + 1);
                }
            }
            // A slump-sale detail row with the two FMV values in Col1 and Col2 is added only when
            // FullConsideration is present. The summary cells below are written whether or not it
            // is.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration))
            {
                {
                    var NewRow = dtLTCG_2a.NewRow();
                    NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    NewRow["AY"] = TPITRMod1.strAY;
                    NewRow["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                    NewRow["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEii;
                    NewRow["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEiii;
                    NewRow["ITRType"] = "ITR-7";
                    dtLTCG_2a.Rows.Add(NewRow);
                }
            }
            // Slump sale figures fill rows 1 to 5 of column 4 on sprLTCG; row 4 is not written
            // here.
            sprLTCG_Sheet1.Cells[1, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
            sprLTCG_Sheet1.Cells[2, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
            sprLTCG_Sheet1.Cells[3, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
            sprLTCG_Sheet1.Cells[5, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);

            // Bonds and debentures fill rows 7 to 13 of column 4. Rows 9 to 12 hold the section 48
            // deductions, and row 13 the balance.
            sprLTCG_Sheet1.Cells[7, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[9, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[10, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[11, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[12, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[13, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable))
            {
                // A null section code is treated as "" and so falls to the default branch. Only
                // the codes "22" and "5ACA1b" get a description in row 16; any other code clears
                // that cell.
                switch (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode ?? "")
                {
                    case "22":
                        {
                            sprLTCG_Sheet1.Cells[16, 4].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)";
                            break;
                        }

                    case "5ACA1b":
                        {
                            sprLTCG_Sheet1.Cells[16, 4].Text = "GDR of an Indian company reffered in sec.115ACA";
                            break;
                        }

                    default:
                        {
                            sprLTCG_Sheet1.Cells[16, 4].Text = "";
                            break;
                        }
                }
                // Full consideration is assigned as a cell Value, while the deduction and balance
                // figures below are written as text.
                sprLTCG_Sheet1.Cells[17, 4].Value = ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration;
                sprLTCG_Sheet1.Cells[19, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                sprLTCG_Sheet1.Cells[20, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                sprLTCG_Sheet1.Cells[21, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                sprLTCG_Sheet1.Cells[22, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                sprLTCG_Sheet1.Cells[23, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
            }

            // The section 112A equity share amount is read without a null check on
            // SaleOfEquityShareUs112A.
            sprLTCG_Sheet1.Cells[37, 4].Value = ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.SaleOfEquityShareUs112AAmt;

            // Row 44 is filled only when the NRI proviso to section 48 block exists.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
                sprLTCG_Sheet1.Cells[44, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);

            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
            {
                // Every entry in this list is written to the same cells in rows 45 to 57 of column
                // 4.
                foreach (NRIOnSec112and115DtlsJson impNRIOnSec112and115Dtls in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[45, 4].Text = impNRIOnSec112and115Dtls.SectionCode;
                    sprLTCG_Sheet1.Cells[47, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[48, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[49, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[50, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[51, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.FullConsideration);
                    sprLTCG_Sheet1.Cells[53, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[54, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[55, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[56, 4].Text = Conversions.ToString(impNRIOnSec112and115Dtls.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[57, 4].Value = impNRIOnSec112and115Dtls.BalanceCG;
                }
            }

            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
            {
                // The NRI section 112A equity amount goes to row 71 only when that block is
                // present.
                sprLTCG_Sheet1.Cells[71, 4].Value = ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.NRISaleOfEquityShareUs112AAmt;
            }

            // The SaleofAssetNA consideration figures fill rows 84 to 88, its section 48
            // deductions rows 90 to 93, and its balance row 94.
            sprLTCG_Sheet1.Cells[84, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
            sprLTCG_Sheet1.Cells[85, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
            sprLTCG_Sheet1.Cells[86, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
            sprLTCG_Sheet1.Cells[87, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
            sprLTCG_Sheet1.Cells[88, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
            sprLTCG_Sheet1.Cells[90, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[91, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[92, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[93, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[94, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                {
                    // The section label comes from the Tag of cell [95, 2] and is passed to
                    // ImportCGDeduction together with the exemption list.
                    string impSection = Conversions.ToString(sprLTCG_Sheet1.Cells[95, 2].Tag);
                    // The list travels as an object by ref. Whatever ImportCGDeduction leaves in
                    // it is cast back to List<ExemptionOrDednUs54DtlsJson> and stored on the
                    // return, so the callee must leave a list of that type there.
                    object impExemptionOrDednUs54Dtls = ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
                    ImportCGDeduction(impSection, ref impExemptionOrDednUs54Dtls);
                    ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = (List<ExemptionOrDednUs54DtlsJson>)impExemptionOrDednUs54Dtls;
                }
                // The exemption grand total is shown in row 95 whenever the ExemptionOrDednUs54
                // block exists, even if its Dtls list is absent.
                sprLTCG_Sheet1.Cells[95, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
            }
            sprLTCG_Sheet1.Cells[96, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
            // The unutilized-gain flag is copied into row 97 as text, unchanged.
            sprLTCG_Sheet1.Cells[97, 4].Text = ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg))
            {
                // Running sum of the unutilized amounts across all previous-year entries. It is
                // written to row 98 after the loop.
                double NetAmt = 0d;
                foreach (UnutilizedCgPrvYrDtlsJson impUnutilizedCgPrvYrDtls in ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    var NewRow = dtLTCG_DeemedInc.NewRow();
                    NewRow["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    NewRow["AY"] = TPITRMod1.strAY;
                    NewRow["Description"] = sprLTCG_Sheet1.Cells[98, 2].Tag;
                    NewRow["Col1"] = impUnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                    NewRow["Col2"] = impUnutilizedCgPrvYrDtls.SectionClmd;
                    // Builds a financial-year label from a four-character start year. "2019" gives
                    // Substring(2, 2) = "19", then Val + 1 = 20, so the label is "2019-20".
                    // Shorter strings leave Col3 unset.
                    if (Strings.Len(impUnutilizedCgPrvYrDtls.YrInWhichAssetAcq) >= 4)
                    {
                        NewRow["Col3"] = impUnutilizedCgPrvYrDtls.YrInWhichAssetAcq + "-" + (Conversion.Val(impUnutilizedCgPrvYrDtls.YrInWhichAssetAcq.Substring(2, 2)) + 1d).ToString();
                    }
                    NewRow["Col4"] = impUnutilizedCgPrvYrDtls.AmtUtilized;
                    NewRow["Col5"] = impUnutilizedCgPrvYrDtls.AmtUnutilized;
                    // Val gives 0 for non-numeric text. Entries of 1000 and 2500 give a row 98
                    // value of 3500.
                    NetAmt += Conversion.Val(impUnutilizedCgPrvYrDtls.AmtUnutilized);
                    NewRow["ITRType"] = "ITR-7";
                    dtLTCG_DeemedInc.Rows.Add(NewRow);
                }
                sprLTCG_Sheet1.Cells[98, 4].Value = NetAmt;
            }

            // The deemed and pass-through LTCG figures fill rows 99 to 104 of column 4, in the
            // order they appear in the return.
            sprLTCG_Sheet1.Cells[99, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[100, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[101, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[102, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
            sprLTCG_Sheet1.Cells[103, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
            sprLTCG_Sheet1.Cells[104, 4].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA))
            {
                // DTAA entries are written one per row from row 0 of sprDeduct9, across columns 0
                // to 9. The grid's row count is not changed here.
                short j = 0;
                foreach (NRIDTAADtlsJson impNRIDTAADtls in ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                {
                    sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(impNRIDTAADtls.DTAAamt);
                    sprDeduct9_Sheet1.Cells[j, 1].Text = impNRIDTAADtls.ItemNoincl;
                    sprDeduct9_Sheet1.Cells[j, 2].Text = impNRIDTAADtls.CountryName;
                    sprDeduct9_Sheet1.Cells[j, 3].Text = impNRIDTAADtls.CountryCodeExcludingIndia;
                    sprDeduct9_Sheet1.Cells[j, 4].Text = impNRIDTAADtls.DTAAarticle;
                    sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(impNRIDTAADtls.RateAsPerTreaty);
                    // Only an exact "Y" shows as "Yes"; any other value, including null, shows as
                    // "No".
                    sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(impNRIDTAADtls.TaxRescertifiedFlag == "Y", "Yes", "No"));
                    sprDeduct9_Sheet1.Cells[j, 7].Text = impNRIDTAADtls.SecITAct;
                    sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(impNRIDTAADtls.RateAsPerITAct);
                    sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(impNRIDTAADtls.ApplicableRate);
                    j = (short)(j + 1);

                }
            }

            // The same TotalAmtDeemedLtcg figure also fills row 100 of the LTCG sheet.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);

            txtTotalLTCG.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalLTCG);
            // The final step runs the btnLTCG9 click handler directly, with a new object as sender
            // and empty EventArgs, once all the LTCG cells and tables have been filled.
            btnLTCG9_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
        }
    }
}
#pragma warning restore 1591
