/*
 * Copies the long-term capital gain part of a loaded ITR3 object into this form's spreadsheet
 * sheets, text boxes and detail DataTables. Each land or building sale gets its own column in
 * sprLTCGLand_Sheet1, starting at column 4, and the sheet is widened when needed. Each sale's
 * improvement costs, section 54 deductions and buyers become rows in dtLTCG_Improve,
 * dtLTCG_LandDed and dtLTCG_Land, tied to the sale by a 1-based property number. The other
 * categories fill fixed rows of column 4 in sprLTCG_Sheet1, their deduction lists pass through
 * ImportCGDeduction, unutilized gains go to dtLTCG_DeemedInc, and DTAA entries go to
 * sprDeduct9_Sheet1. At the end it calls sprDeduct9_Change and btnLTCG9_Click directly, so those
 * handlers run against the imported values.
 */
using System;
using System.Collections.Generic;
using System.ComponentModel;
using System.Data;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using ITRSave = BriteRex.API21.ITR3_24MainJson.ITRJSon;
using ITRJson = BriteRex.API21.ITR3_24MainJson.ITRJSon.ScheduleCGFor23JSon;

namespace ElveTra
{
    public partial class frmITR3_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The only write back to ITR3 is the reassignment of two ExemptionOrDednUs54Dtls lists
        /// after ImportCGDeduction. SlumpSaleInLtcg, SaleofBondsDebntr, SaleOfEquityShareUs112A,
        /// NRISaleOfEquityShareUs112A, NRISaleofForeignAsset, SaleofAssetNA and their DeductSec48
        /// parts are read without a null check, so they must be present in the object.
        /// </summary>
        private void ImportLTCG23(ref ITRSave.ITR3JSon ITR3)
        {
            int i;
            // The starting value 2 is always replaced inside the loop before any cell is written.
            int j, LTCGLandColumn = 2;
            DataRow dr;
            // The whole land block is skipped when SaleofLandBuild is null, but its
            // SaleofLandBuildDtls list is enumerated without a check of its own.
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild != null))
            {
                {
                    // withBlock and sprLTCGLand_Sheet1 refer to the same sheet, so writes through
                    // either name land in the same cells.
                    var withBlock = sprLTCGLand_Sheet1;
                    i = 0;
                    foreach (ITRJson.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson SaleofLandBuildDtl in ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofLandBuild.SaleofLandBuildDtls)
                    {
                        // Each sale moves one column to the right. For example, the third sale (i
                        // = 2) goes to column 6, and its detail rows get Col1 = 6 - 3 = 3.
                        LTCGLandColumn = 4 + i;
                        // Because i grows by exactly one per sale, adding a single column per pass
                        // is enough to keep the target column in range. TPITRMod1.SprLandWidth is
                        // called after each change to the count.
                        if (LTCGLandColumn >= sprLTCGLand_Sheet1.ColumnCount)
                        {
                            var trprLTCGLand_Sheet1 = sprLTCGLand_Sheet1;
                            trprLTCGLand_Sheet1.ColumnCount = trprLTCGLand_Sheet1.ColumnCount + 1;
                            TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                        }
                        // A date is written only when Information.IsDate accepts the text, and it
                        // is reformatted as dd/MM/yyyy. An unparseable or empty date leaves the
                        // cell untouched.
                        if (Information.IsDate(SaleofLandBuildDtl.DateofPurchase))
                            withBlock.Cells[15, LTCGLandColumn].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtl.DateofPurchase), "dd/MM/yyyy");

                        if (Information.IsDate(SaleofLandBuildDtl.DateofSale))
                            withBlock.Cells[16, LTCGLandColumn].Text = Strings.Format(Conversions.ToDate(SaleofLandBuildDtl.DateofSale), "dd/MM/yyyy");

                        // Rows 2 to 4 and 6 to 8 receive the raw model values. Row 5 is not
                        // written by this import.
                        withBlock.Cells[2, LTCGLandColumn].Value = SaleofLandBuildDtl.FullConsideration;
                        withBlock.Cells[3, LTCGLandColumn].Value = SaleofLandBuildDtl.PropertyValuation;
                        withBlock.Cells[4, LTCGLandColumn].Value = SaleofLandBuildDtl.FullConsideration50C;
                        withBlock.Cells[6, LTCGLandColumn].Value = SaleofLandBuildDtl.AquisitCost;
                        withBlock.Cells[7, LTCGLandColumn].Value = SaleofLandBuildDtl.AquisitCostIndex;
                        withBlock.Cells[8, LTCGLandColumn].Value = SaleofLandBuildDtl.ImproveCost;

                        // Each improvement entry becomes a row in dtLTCG_Improve. Its Description
                        // comes from the Tag of the fixed label cell [8, 3], not from the sale's
                        // own column.
                        if ((SaleofLandBuildDtl.CostOfImprovements != null))
                        {
                            if ((SaleofLandBuildDtl.CostOfImprovements.CostOfImprovementsDtls != null))
                            {
                                foreach (ITRJson.LongTermCapGain23Json.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson CostOfImprovementsDtl in SaleofLandBuildDtl.CostOfImprovements.CostOfImprovementsDtls)
                                {
                                    dr = dtLTCG_Improve.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
                                    // Col1 turns the sheet column back into a 1-based sale number:
                                    // column 4 gives 1, column 5 gives 2. This is how detail rows
                                    // stay tied to their sale.
                                    dr["Col1"] = LTCGLandColumn - 3;
                                    dr["Col2"] = CostOfImprovementsDtl.ImproveCost;

                                    dr["Col3"] = CostOfImprovementsDtl.ImproveDate;
                                    dr["Col4"] = CostOfImprovementsDtl.CostOfImpIndex;
                                    dr["ITRType"] = "ITR-3";
                                    dtLTCG_Improve.Rows.Add(dr);
                                }
                            }
                        }

                        withBlock.Cells[9, LTCGLandColumn].Value = SaleofLandBuildDtl.ExpOnTrans;
                        withBlock.Cells[10, LTCGLandColumn].Value = SaleofLandBuildDtl.TotalDedn;
                        // Balance goes through Conversion.Val, so a numeric prefix is kept and
                        // text with no leading number becomes 0.
                        withBlock.Cells[11, LTCGLandColumn].Value = Conversion.Val(SaleofLandBuildDtl.Balance);

                        j = 0;
                        if ((SaleofLandBuildDtl.ExemptionOrDednUs54 != null))
                        {
                            if ((SaleofLandBuildDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null))
                            {
                                // Deduction rows take their Description from the Tag in row 11 of
                                // the sale's own column, so each column can carry a different
                                // label.
                                foreach (ITRSave.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson Us54DtlsJson in SaleofLandBuildDtl.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    dr = dtLTCG_LandDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    dr["Description"] = sprLTCGLand_Sheet1.Cells[11, LTCGLandColumn].Tag;
                                    dr["Col1"] = LTCGLandColumn - 3;
                                    dr["Col2"] = Us54DtlsJson.ExemptionSecCode;
                                    dr["Col3"] = Us54DtlsJson.ExemptionAmount;
                                    dr["ITRType"] = "ITR-3";
                                    dtLTCG_LandDed.Rows.Add(dr);
                                    j = (short)(j + 1);
                                }
                            }

                            // This button cell is built whenever ExemptionOrDednUs54 exists, even
                            // if its detail list is null. The cell value and caption both come
                            // from ExemptionGrandTotal.
                            var varButton = new FarPoint.Win.Spread.CellType.ButtonCellType();
                            // A grand total that evaluates to 0 gives the caption "Details".
                            // Otherwise the caption is the numeric total as text, so "150000"
                            // gives the caption 150000.
                            if (Conversion.Val(SaleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                            {
                                varButton.Text = "Details";
                            }
                            else
                            {
                                varButton.Text = Conversion.Val(SaleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal).ToString();
                            }

                            withBlock.Cells[12, LTCGLandColumn].Value = Conversion.Val(SaleofLandBuildDtl.ExemptionOrDednUs54.ExemptionGrandTotal);
                            withBlock.Cells[12, LTCGLandColumn].CellType = varButton;
                        }

                        // Row 13 is set through Text rather than Value, so it holds the gain as a
                        // string.
                        withBlock.Cells[13, LTCGLandColumn].Text = SaleofLandBuildDtl.CapgainonAssets.ToString();
                        j = 0;
                        if ((SaleofLandBuildDtl.TrnsfImmblPrprty != null))
                        {
                            // Each buyer of the transferred property becomes one dtLTCG_Land row.
                            // Columns 2 to 8 hold the buyer's identity, share, amount and property
                            // address fields.
                            foreach (ITRSave.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson TransImmProp in SaleofLandBuildDtl.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                            {
                                dr = dtLTCG_Land.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                dr["Description"] = sprLTCGLand_Sheet1.Cells[14, LTCGLandColumn].Tag;
                                dr["Col1"] = LTCGLandColumn - 3;
                                dr["Col2"] = TransImmProp.NameOfBuyer;
                                dr["Col3"] = TransImmProp.PANofBuyer;
                                dr["Col4"] = TransImmProp.AaadhaarOfBuyer;
                                dr["Col5"] = TransImmProp.PercentageShare;
                                dr["Col6"] = TransImmProp.Amount;
                                dr["Col7"] = TransImmProp.AddressOfProperty;
                                dr["Col8"] = TransImmProp.PinCode;

                                // The state code is passed through TPITRMod1.DecodeState before it
                                // is stored, so Col9 holds that method's result and not the raw
                                // code.
                                dr["Col9"] = TPITRMod1.DecodeState(TransImmProp.StateCode);
                                dr["ITRType"] = "ITR-3";
                                dtLTCG_Land.Rows.Add(dr);
                                j = (short)(j + 1);
                            }
                        }

                        i = (short)(i + 1);
                    }
                }
            }

            // This is the only table the method clears. dtLTCG_Improve, dtLTCG_LandDed,
            // dtLTCG_Land and dtLTCG_DeemedInc only have rows added to them here.
            dtLTCG_2a.Clear();
            // The dtLTCG_2a row holding the two FMV11UAE values is added only when the slump sale
            // has a FullConsideration.
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.FullConsideration != null))
            {
                dr = dtLTCG_2a.NewRow();
                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                dr["AY"] = TPITRMod1.strAY;
                dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                dr["Col1"] = ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.FMV11UAEii;
                dr["Col2"] = ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.FMV11UAEiii;
                dr["ITRType"] = "ITR-3";
                dtLTCG_2a.Rows.Add(dr);
            }
            // Convert.ToString is used here, not ToString, so a null member gives no exception.
            sprLTCG_Sheet1.Cells[1, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.FullConsideration);
            sprLTCG_Sheet1.Cells[2, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.NetWorthOfDivision);
            sprLTCG_Sheet1.Cells[3, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.SlumpBalance);
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.ExemptionOrDednUs54 != null))
            {
                if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null))
                {
                    // ImportCGDeduction takes its list through a ref object parameter, so the
                    // typed list is boxed into objUs54Dtls, passed with the label from the Tag of
                    // cell [4, 2], then cast back and stored on the model. Whatever the method
                    // leaves in objUs54Dtls must be that List type or null, or the cast throws
                    // InvalidCastException.
                    object objUs54Dtls = ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
                    ImportCGDeduction(Convert.ToString(sprLTCG_Sheet1.Cells[4, 2].Tag), ref objUs54Dtls);
                    ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = (List<ITRSave.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>)objUs54Dtls;
                }

                // The grand total is shown whenever ExemptionOrDednUs54 exists, even when its
                // detail list is null.
                sprLTCG_Sheet1.Cells[4, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.ExemptionOrDednUs54.ExemptionGrandTotal);
            }

            sprLTCG_Sheet1.Cells[5, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SlumpSaleInLtcg.CapgainonAssets);
            // Bonds and debentures fill rows 7 and 9 to 15. Row 8 is left as it is.
            sprLTCG_Sheet1.Cells[7, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[9, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[10, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[11, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[12, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[13, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.BalanceCG);
            sprLTCG_Sheet1.Cells[14, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.DeductionUs54F);
            sprLTCG_Sheet1.Cells[15, 4].Text = Convert.ToString(ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofBondsDebntr.CapgainonAssets);
            // Every Proviso112Applicable entry writes the same rows 16 to 25. With several
            // entries, only the last one stays visible.
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable != null))
            {
                foreach (ITRJson.LongTermCapGain23Json.Proviso112ApplicableJson Proviso112Applicable in ITR3.ScheduleCGFor23.LongTermCapGain23.Proviso112Applicable)
                {
                    // A null section code is turned into "" and falls to the default branch. Code
                    // "22" and the default both give the same row 16 text, and only "5ACA1b" gives
                    // a different one.
                    switch (Proviso112Applicable.Proviso112SectionCode ?? "")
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
                                sprLTCG_Sheet1.Cells[16, 4].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)";
                                break;
                            }
                    }

                    // FullConsideration is stored as a Value, while the rest of these rows are set
                    // as Text.
                    sprLTCG_Sheet1.Cells[17, 4].Value = Proviso112Applicable.Proviso112Applicabledtls.FullConsideration;
                    sprLTCG_Sheet1.Cells[19, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost.ToString();
                    sprLTCG_Sheet1.Cells[20, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost.ToString();
                    sprLTCG_Sheet1.Cells[21, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans.ToString();
                    sprLTCG_Sheet1.Cells[22, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn.ToString();
                    sprLTCG_Sheet1.Cells[23, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.BalanceCG.ToString();
                    sprLTCG_Sheet1.Cells[24, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.DeductionUs54F.ToString();
                    sprLTCG_Sheet1.Cells[25, 4].Text = Proviso112Applicable.Proviso112Applicabledtls.CapgainonAssets.ToString();
                }
            }

            // Equity shares under 112A fill rows 37, 39 and 40 as values. Row 38 is not written.
            sprLTCG_Sheet1.Cells[37, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[39, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[40, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleOfEquityShareUs112A.CapgainonAssets;
            //NRI
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48 != null))
            {
                // The NRIProvisoSec48 rows 42 to 44 are filled only when that object exists.
                // Otherwise they keep whatever they held before.
                sprLTCG_Sheet1.Cells[42, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.LTCGWithoutBenefit;
                sprLTCG_Sheet1.Cells[43, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.DeductionUs54F.ToString();
                sprLTCG_Sheet1.Cells[44, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRIProvisoSec48.BalanceCG.ToString();
            }

            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115 != null))
            {
                // As with the proviso entries, each NRIOnSec112and115 detail overwrites rows 45 to
                // 59, so the last entry wins. The detail list is enumerated without its own null
                // check.
                foreach (ITRJson.LongTermCapGain23Json.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson NRIOnSec112and115 in ITR3.ScheduleCGFor23.LongTermCapGain23.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[45, 4].Text = NRIOnSec112and115.SectionCode;
                    sprLTCG_Sheet1.Cells[47, 4].Text = NRIOnSec112and115.FullValueConsdRecvUnqshr.ToString();
                    sprLTCG_Sheet1.Cells[48, 4].Text = NRIOnSec112and115.FairMrktValueUnqshr.ToString();
                    sprLTCG_Sheet1.Cells[49, 4].Text = NRIOnSec112and115.FullValueConsdSec50CA.ToString();
                    sprLTCG_Sheet1.Cells[50, 4].Text = NRIOnSec112and115.FullValueConsdOthUnqshr.ToString();
                    sprLTCG_Sheet1.Cells[51, 4].Text = NRIOnSec112and115.FullConsideration.ToString();
                    sprLTCG_Sheet1.Cells[53, 4].Text = NRIOnSec112and115.DeductSec48.AquisitCost.ToString();
                    sprLTCG_Sheet1.Cells[54, 4].Text = NRIOnSec112and115.DeductSec48.ImproveCost.ToString();
                    sprLTCG_Sheet1.Cells[55, 4].Text = NRIOnSec112and115.DeductSec48.ExpOnTrans.ToString();
                    sprLTCG_Sheet1.Cells[56, 4].Text = NRIOnSec112and115.DeductSec48.TotalDedn.ToString();
                    sprLTCG_Sheet1.Cells[57, 4].Value = NRIOnSec112and115.BalanceCG;
                    sprLTCG_Sheet1.Cells[58, 4].Value = NRIOnSec112and115.DeductionUs54F;
                    sprLTCG_Sheet1.Cells[59, 4].Text = NRIOnSec112and115.CapgainonAssets.ToString();
                }
            }

            // The NRI 112A equity figures go to rows 71, 73 and 74, matching the layout used for
            // the resident figures at rows 37, 39 and 40.
            sprLTCG_Sheet1.Cells[71, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[73, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[74, 4].Value = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleOfEquityShareUs112A.CapgainonAssets;

            // Sales of foreign assets fill rows 76 to 81: a sale, deduction and balance for
            // specified assets, then the same three for other assets.
            sprLTCG_Sheet1.Cells[76, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleonSpecAsset.ToString();
            sprLTCG_Sheet1.Cells[77, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednSpecAssetus115.ToString();
            sprLTCG_Sheet1.Cells[78, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalonSpeciAsset.ToString();
            sprLTCG_Sheet1.Cells[79, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.SaleOtherSpecAsset.ToString();
            sprLTCG_Sheet1.Cells[80, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.DednOtherSpecAssetus115.ToString();
            sprLTCG_Sheet1.Cells[81, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.NRISaleofForeignAsset.BalOtherthanSpecAsset.ToString();
            // SaleofAssetNA uses rows 84 to 96, with the same consideration and section 48 layout
            // as the NRI block at rows 47 to 59.
            sprLTCG_Sheet1.Cells[84, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdRecvUnqshr.ToString();
            sprLTCG_Sheet1.Cells[85, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FairMrktValueUnqshr.ToString();
            sprLTCG_Sheet1.Cells[86, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdSec50CA.ToString();
            sprLTCG_Sheet1.Cells[87, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullValueConsdOthUnqshr.ToString();
            sprLTCG_Sheet1.Cells[88, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.FullConsideration.ToString();
            sprLTCG_Sheet1.Cells[90, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.AquisitCost.ToString();
            sprLTCG_Sheet1.Cells[91, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ImproveCost.ToString();
            sprLTCG_Sheet1.Cells[92, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.ExpOnTrans.ToString();
            sprLTCG_Sheet1.Cells[93, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.DeductSec48.TotalDedn.ToString();
            sprLTCG_Sheet1.Cells[94, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.BalanceCG.ToString();
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.ExemptionOrDednUs54 != null))
            {
                if ((ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null))
                {
                    // This follows the same boxing round trip as the slump sale deductions, but
                    // the label comes from the Tag of cell [95, 2].
                    object objUs54Dtls = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls;
                    ImportCGDeduction(Convert.ToString(sprLTCG_Sheet1.Cells[95, 2].Tag), ref objUs54Dtls);
                    ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = (List<ITRSave.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>)objUs54Dtls;
                }

                sprLTCG_Sheet1.Cells[95, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal.ToString();
            }

            sprLTCG_Sheet1.Cells[96, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.SaleofAssetNA.CapgainonAssets.ToString();
            // The flag is copied as text with no conversion.
            sprLTCG_Sheet1.Cells[97, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.UnutilizedLtcgFlag;

            // This running total of AmtUnutilized is written to [98, 4] only when UnutilizedCg
            // exists. Otherwise that cell is left unchanged.
            double decUnutilizedLTCG = 0;
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg != null))
            {
                foreach (ITRJson.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson UnutilizedCgPrvYrDtls in ITR3.ScheduleCGFor23.LongTermCapGain23.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    dr = dtLTCG_DeemedInc.NewRow();
                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    dr["AY"] = TPITRMod1.strAY;
                    dr["Description"] = sprLTCG_Sheet1.Cells[98, 2].Tag;
                    dr["Col1"] = UnutilizedCgPrvYrDtls.PrvYrInWhichAsstTrnsfrd;
                    dr["Col2"] = UnutilizedCgPrvYrDtls.SectionClmd;
                    // A 4-character year becomes a year range. For "2019", Substring(2, 2) is
                    // "19", Val gives 19, plus 1 is 20, so Col3 becomes "2019-20". Shorter text
                    // leaves Col3 unset.
                    if (Strings.Len(UnutilizedCgPrvYrDtls.YrInWhichAssetAcq) >= 4)
                        dr["Col3"] = UnutilizedCgPrvYrDtls.YrInWhichAssetAcq + "-" + (Conversion.Val(UnutilizedCgPrvYrDtls.YrInWhichAssetAcq.Substring(2, 2)) + 1).ToString();

                    dr["Col4"] = UnutilizedCgPrvYrDtls.AmtUtilized;
                    dr["Col5"] = UnutilizedCgPrvYrDtls.AmtUnutilized;
                    // Each amount goes through Conversion.Val before it is summed. For example,
                    // "10000" and "5000" give 15000 in [98, 4].
                    decUnutilizedLTCG = decUnutilizedLTCG + Conversion.Val(UnutilizedCgPrvYrDtls.AmtUnutilized);
                    dr["ITRType"] = "ITR-3";
                    dtLTCG_DeemedInc.Rows.Add(dr);
                }

                sprLTCG_Sheet1.Cells[98, 4].Value = decUnutilizedLTCG;
            }

            // TotalAmtDeemedLtcg is shown both here in row 100 and in txtLTCGNotChargeableTaxDTAA
            // further down.
            sprLTCG_Sheet1.Cells[99, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.AmtDeemedLtcg.ToString();
            sprLTCG_Sheet1.Cells[100, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg.ToString();
            sprLTCG_Sheet1.Cells[101, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG.ToString();
            sprLTCG_Sheet1.Cells[102, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCGUs112A.ToString();
            sprLTCG_Sheet1.Cells[103, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG10Per.ToString();
            sprLTCG_Sheet1.Cells[104, 4].Text = ITR3.ScheduleCGFor23.LongTermCapGain23.PassThrIncNatureLTCG20Per.ToString();

            // DTAA entries fill sprDeduct9_Sheet1 from row 0 down, one row per entry. Unlike the
            // land sheet, no rows are added here, so the sheet must already have at least as many
            // rows as entries.
            if ((ITR3.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA != null))
            {
                short k = 0;
                foreach (ITRJson.NRICgDTAAJson.NRIDTAADtlsJson NRIDTAADtls in ITR3.ScheduleCGFor23.LongTermCapGain23.NRICgDTAA.NRIDTAADtls)
                {
                    sprDeduct9_Sheet1.Cells[k, 0].Text = NRIDTAADtls.DTAAamt.ToString();
                    sprDeduct9_Sheet1.Cells[k, 1].Text = NRIDTAADtls.ItemNoincl;
                    sprDeduct9_Sheet1.Cells[k, 2].Text = NRIDTAADtls.CountryName;
                    sprDeduct9_Sheet1.Cells[k, 3].Text = NRIDTAADtls.CountryCodeExcludingIndia;
                    sprDeduct9_Sheet1.Cells[k, 4].Text = NRIDTAADtls.DTAAarticle;
                    sprDeduct9_Sheet1.Cells[k, 5].Text = NRIDTAADtls.RateAsPerTreaty.ToString();
                    // Only the exact flag "Y" shows as "Yes". Any other value, including null,
                    // shows as "No".
                    sprDeduct9_Sheet1.Cells[k, 6].Text = (NRIDTAADtls.TaxRescertifiedFlag == "Y" ? "Yes" : "No").ToString();
                    sprDeduct9_Sheet1.Cells[k, 7].Text = NRIDTAADtls.SecITAct;
                    sprDeduct9_Sheet1.Cells[k, 8].Text = NRIDTAADtls.RateAsPerITAct.ToString();
                    sprDeduct9_Sheet1.Cells[k, 9].Text = NRIDTAADtls.ApplicableRate.ToString();

                    k = (short)(k + 1);
                }
            }

            // These three totals go to plain text boxes, not to the spreadsheet.
            txtLTCGNotChargeableTaxDTAA.Text = ITR3.ScheduleCGFor23.LongTermCapGain23.TotalAmtDeemedLtcg.ToString();
            txtLTCGSpecialRateIndiaDTAA.Text = ITR3.ScheduleCGFor23.LongTermCapGain23.TotalAmtTaxUsDTAALtcg.ToString();
            txtTotalLTCG.Text = ITR3.ScheduleCGFor23.LongTermCapGain23.TotalLTCG.ToString();
            // Both handlers are called only after every cell and table is filled, so they see the
            // imported data. sprDeduct9_Change gets a null sender and null arguments, and
            // btnLTCG9_Click gets a new plain object as its sender.
            sprDeduct9_Change(null, null);
            btnLTCG9_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
        }
    }
}
