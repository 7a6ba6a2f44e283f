/*
 * Copies the long-term capital gains block of a parsed ITR-3 JSON object into this form's grids,
 * text boxes and DataTables. Each land or building sale gets its own column on sprLTCGLand. Its
 * improvement, exemption and buyer lists become DataTable rows that carry the 1-based sale number.
 * The other LTCG blocks go into fixed rows of one value column on sprLTCG, and DTAA entries fill
 * sprDeduct9 from its first row. The slump-sale and other-asset exemption lists are routed through
 * ImportCGDeduction, and the results are written back into the JSON object. The form's own
 * grid-change and button handlers run last so they act on the imported values.
 */
using System;
using System.Collections.Generic;
using System.Data;
using System.Windows.Forms;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using ElvaTec;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using static BriteRex.API21.ITR3U_24MainJson;
using static BriteRex.API21.ITR3U_24MainJson.ITRJSon;
using ElveTra;

namespace ElveTra
{
    public partial class frmITR3U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// Fills the LTCG screens from ITR3.ScheduleCGFor23.LongTermCapGain23. Apart from the
        /// exemption lists that ImportCGDeduction may replace, the JSON object is only read. Every
        /// DataTable row it creates is stamped with TPITRMod1.intAssesseeNo, TPITRMod1.strAY and
        /// the literal "ITR-3".
        /// </summary>
        private void ImportLTCG23(ref ITR3JSon ITR3)
        {
            // Column of sprLTCG that receives every single-value amount below; the description
            // tags are read from column 2 of the same rows.
            const int valueColumn = 4;
            var ltcg = ITR3.ScheduleCGFor23.LongTermCapGain23;
            DataRow row;
            // Zero-based count of land sales already placed. It gives both the grid column
            // (landIndex + 4) and the sale number stored in Col1 of the detail tables (landIndex +
            // 1).
            int landIndex = 0;

            // When SaleofLandBuild is null the whole land section is skipped and the land grid
            // keeps whatever it already held.
            if (ltcg.SaleofLandBuild != null)
            {
                foreach (var land in ltcg.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    // Sales start at column 4, so the first sale (index 0) lands in column 4 and
                    // the third (index 2) in column 6.
                    int col = landIndex + 4;
                    // The column index rises by exactly one per sale, so adding a single column
                    // whenever it reaches ColumnCount is enough. The grown sheet is then passed to
                    // TPITRMod1.SprLandWidth.
                    if (col >= sprLTCGLand_Sheet1.ColumnCount)
                    {
                        sprLTCGLand_Sheet1.ColumnCount = sprLTCGLand_Sheet1.ColumnCount + 1;
                        TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                    }
                    // Dates are written only when Information.IsDate accepts them, and they are
                    // reformatted as dd/MM/yyyy. A value it rejects leaves the cell's earlier text
                    // in place.
                    if (Information.IsDate(land.DateofPurchase))
                    {
                        sprLTCGLand_Sheet1.Cells[15, col].Text = Strings.Format(Conversions.ToDate(land.DateofPurchase), "dd/MM/yyyy");
                    }
                    if (Information.IsDate(land.DateofSale))
                    {
                        sprLTCGLand_Sheet1.Cells[16, col].Text = Strings.Format(Conversions.ToDate(land.DateofSale), "dd/MM/yyyy");
                    }
                    // These amounts are stored as cell values, not text. Rows 5 and 14 of the
                    // column are not written from the JSON here.
                    sprLTCGLand_Sheet1.Cells[2, col].Value = land.FullConsideration;
                    sprLTCGLand_Sheet1.Cells[3, col].Value = land.PropertyValuation;
                    sprLTCGLand_Sheet1.Cells[4, col].Value = land.FullConsideration50C;
                    sprLTCGLand_Sheet1.Cells[6, col].Value = land.AquisitCost;
                    sprLTCGLand_Sheet1.Cells[7, col].Value = land.AquisitCostIndex;
                    sprLTCGLand_Sheet1.Cells[8, col].Value = land.ImproveCost;

                    // Each improvement becomes a row in dtLTCG_Improve. Its description comes from
                    // the label tag at row 8, column 3 rather than the sale's own column. Col1
                    // ties it back to the sale, so every improvement of the second sale gets 1 + 1
                    // = 2.
                    if (land.CostOfImprovements != null && land.CostOfImprovements.CostOfImprovementsDtls != null)
                    {
                        foreach (var improvement in land.CostOfImprovements.CostOfImprovementsDtls)
                        {
                            // The land detail tables are only appended to here and are never
                            // cleared first, unlike dtLTCG_2a further down.
                            row = dtLTCG_Improve.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
                            row["Col1"] = landIndex + 1;
                            row["Col2"] = improvement.ImproveCost;
                            row["Col3"] = improvement.ImproveDate;
                            row["Col4"] = improvement.CostOfImpIndex;
                            row["ITRType"] = "ITR-3";
                            dtLTCG_Improve.Rows.Add(row);
                        }
                    }

                    sprLTCGLand_Sheet1.Cells[9, col].Value = land.ExpOnTrans;
                    sprLTCGLand_Sheet1.Cells[10, col].Value = land.TotalDedn;
                    // Balance is converted with Conversion.Val, so the cell receives a number
                    // parsed from the leading digits of the value.
                    sprLTCGLand_Sheet1.Cells[11, col].Value = Conversion.Val(land.Balance);

                    // The exemption rows and the button cell below are produced only when an
                    // ExemptionOrDednUs54 object exists. The details list inside it is checked
                    // separately, so the grand total can still show without detail rows.
                    if (land.ExemptionOrDednUs54 != null)
                    {
                        if (land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                        {
                            foreach (var exemption in land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                row = dtLTCG_LandDed.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                // Unlike the improvement rows, this description is read from the
                                // tag at row 11 of the sale's own column.
                                row["Description"] = sprLTCGLand_Sheet1.Cells[11, col].Tag;
                                row["Col1"] = landIndex + 1;
                                row["Col2"] = exemption.ExemptionSecCode;
                                row["Col3"] = exemption.ExemptionAmount;
                                row["ITRType"] = "ITR-3";
                                dtLTCG_LandDed.Rows.Add(row);
                            }
                        }
                        // Row 12 becomes a button cell. Its caption is "Details" when the grand
                        // total evaluates to 0, which includes text that Conversion.Val cannot
                        // read. Otherwise the caption is the total itself, so a total of 150000
                        // shows "150000". The numeric total is also kept as the cell value.
                        var exemptionButton = new ButtonCellType();
                        double exemptionTotal = Conversion.Val(land.ExemptionOrDednUs54.ExemptionGrandTotal);
                        exemptionButton.Text = exemptionTotal == 0 ? "Details" : Conversions.ToString(exemptionTotal);
                        sprLTCGLand_Sheet1.Cells[12, col].Value = exemptionTotal;
                        sprLTCGLand_Sheet1.Cells[12, col].CellType = exemptionButton;
                    }

                    sprLTCGLand_Sheet1.Cells[13, col].Text = Conversions.ToString(land.CapgainonAssets);

                    // Each buyer becomes a row in dtLTCG_Land with the same 1-based sale number in
                    // Col1. The state code is passed through TPITRMod1.DecodeState before it is
                    // stored in Col9.
                    if (land.TrnsfImmblPrprty != null)
                    {
                        foreach (var buyer in land.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            row = dtLTCG_Land.NewRow();
                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row["AY"] = TPITRMod1.strAY;
                            row["Description"] = sprLTCGLand_Sheet1.Cells[14, col].Tag;
                            row["Col1"] = landIndex + 1;
                            row["Col2"] = buyer.NameOfBuyer;
                            row["Col3"] = buyer.PANofBuyer;
                            row["Col4"] = buyer.AaadhaarOfBuyer;
                            row["Col5"] = buyer.PercentageShare;
                            row["Col6"] = buyer.Amount;
                            row["Col7"] = buyer.AddressOfProperty;
                            row["Col8"] = buyer.PinCode;
                            row["Col9"] = TPITRMod1.DecodeState(buyer.StateCode);
                            row["ITRType"] = "ITR-3";
                            dtLTCG_Land.Rows.Add(row);
                        }
                    }
                    // The counter is advanced only after all of this sale's cells and rows are
                    // written. Within one iteration, col and the Col1 sale number therefore always
                    // refer to the same sale.
                    landIndex++;
                }
            }

            var slumpSale = ltcg.SlumpSaleInLtcg;
            // dtLTCG_2a is emptied on every import, so it holds at most the single slump-sale row
            // added below.
            dtLTCG_2a.Clear();
            // The row holding the two FMV figures is added only when FullConsideration is present.
            // The three summary cells after it are written in either case.
            if (slumpSale.FullConsideration != null)
            {
                row = dtLTCG_2a.NewRow();
                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                row["AY"] = TPITRMod1.strAY;
                row["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                row["Col1"] = slumpSale.FMV11UAEii;
                row["Col2"] = slumpSale.FMV11UAEiii;
                row["ITRType"] = "ITR-3";
                dtLTCG_2a.Rows.Add(row);
            }
            sprLTCG_Sheet1.Cells[1, valueColumn].Text = Conversions.ToString(slumpSale.FullConsideration);
            sprLTCG_Sheet1.Cells[2, valueColumn].Text = Conversions.ToString(slumpSale.NetWorthOfDivision);
            sprLTCG_Sheet1.Cells[3, valueColumn].Text = Conversions.ToString(slumpSale.SlumpBalance);

            // ImportCGDeduction takes its list as a ref object, so the list is passed through this
            // variable. The result is cast back to the typed list and stored in the JSON object.
            // The cast throws InvalidCastException if the callee leaves any other type in the
            // variable.
            object deductionDetails;
            if (slumpSale.ExemptionOrDednUs54 != null)
            {
                if (slumpSale.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                {
                    // The description passed on is the label tag from column 2 of the exemption
                    // row, here row 4.
                    string description = Conversions.ToString(sprLTCG_Sheet1.Cells[4, 2].Tag);
                    var slumpExemption = slumpSale.ExemptionOrDednUs54;
                    deductionDetails = slumpExemption.ExemptionOrDednUs54Dtls;
                    ImportCGDeduction(description, ref deductionDetails);
                    slumpExemption.ExemptionOrDednUs54Dtls = (List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>)deductionDetails;
                }
                // The grand total is written whenever the exemption object exists, even when it
                // has no detail list.
                sprLTCG_Sheet1.Cells[4, valueColumn].Text = Conversions.ToString(slumpSale.ExemptionOrDednUs54.ExemptionGrandTotal);
            }
            sprLTCG_Sheet1.Cells[5, valueColumn].Text = Conversions.ToString(slumpSale.CapgainonAssets);

            // Bond figures fill rows 7 to 15. Row 8 is not written.
            var bonds = ltcg.SaleofBondsDebntr;
            sprLTCG_Sheet1.Cells[7, valueColumn].Text = Conversions.ToString(bonds.FullConsideration);
            sprLTCG_Sheet1.Cells[9, valueColumn].Text = Conversions.ToString(bonds.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[10, valueColumn].Text = Conversions.ToString(bonds.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[11, valueColumn].Text = Conversions.ToString(bonds.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[12, valueColumn].Text = Conversions.ToString(bonds.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[13, valueColumn].Text = Conversions.ToString(bonds.BalanceCG);
            sprLTCG_Sheet1.Cells[14, valueColumn].Text = Conversions.ToString(bonds.DeductionUs54F);
            sprLTCG_Sheet1.Cells[15, valueColumn].Text = Conversions.ToString(bonds.CapgainonAssets);

            // Every proviso entry writes to the same rows 16 to 25. With several entries, only the
            // last one remains on the sheet.
            if (ltcg.Proviso112Applicable != null)
            {
                foreach (var proviso in ltcg.Proviso112Applicable)
                {
                    // Only section codes "22" and "5ACA1b" map to a description. Any other code
                    // blanks row 16 while its amounts are still written below.
                    switch (proviso.Proviso112SectionCode)
                    {
                        case "22":
                            sprLTCG_Sheet1.Cells[16, valueColumn].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)";
                            break;
                        case "5ACA1b":
                            sprLTCG_Sheet1.Cells[16, valueColumn].Text = "GDR of an Indian company reffered in sec.115ACA";
                            break;
                        default:
                            sprLTCG_Sheet1.Cells[16, valueColumn].Text = "";
                            break;
                    }
                    var provisoDetails = proviso.Proviso112Applicabledtls;
                    // Full consideration is stored as a value, and the remaining proviso amounts
                    // as text.
                    sprLTCG_Sheet1.Cells[17, valueColumn].Value = provisoDetails.FullConsideration;
                    sprLTCG_Sheet1.Cells[19, valueColumn].Text = Conversions.ToString(provisoDetails.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[20, valueColumn].Text = Conversions.ToString(provisoDetails.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[21, valueColumn].Text = Conversions.ToString(provisoDetails.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[22, valueColumn].Text = Conversions.ToString(provisoDetails.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[23, valueColumn].Text = Conversions.ToString(provisoDetails.BalanceCG);
                    sprLTCG_Sheet1.Cells[24, valueColumn].Text = Conversions.ToString(provisoDetails.DeductionUs54F);
                    sprLTCG_Sheet1.Cells[25, valueColumn].Text = Conversions.ToString(provisoDetails.CapgainonAssets);
                }
            }

            // Resident section 112A equity figures go to rows 37, 39 and 40. Row 38 is not
            // written.
            sprLTCG_Sheet1.Cells[37, valueColumn].Value = ltcg.SaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[39, valueColumn].Value = ltcg.SaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[40, valueColumn].Value = ltcg.SaleOfEquityShareUs112A.CapgainonAssets;

            // The NRI proviso rows 42 to 44 are written only when that block is present. Otherwise
            // they keep their previous contents.
            if (ltcg.NRIProvisoSec48 != null)
            {
                sprLTCG_Sheet1.Cells[42, valueColumn].Value = ltcg.NRIProvisoSec48.LTCGWithoutBenefit;
                sprLTCG_Sheet1.Cells[43, valueColumn].Text = Conversions.ToString(ltcg.NRIProvisoSec48.DeductionUs54F);
                sprLTCG_Sheet1.Cells[44, valueColumn].Text = Conversions.ToString(ltcg.NRIProvisoSec48.BalanceCG);
            }

            // As with the proviso list, every NRI entry overwrites rows 45 to 59, so only the last
            // entry stays visible.
            if (ltcg.NRIOnSec112and115 != null)
            {
                foreach (var nri in ltcg.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[45, valueColumn].Text = nri.SectionCode;
                    sprLTCG_Sheet1.Cells[47, valueColumn].Text = Conversions.ToString(nri.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[48, valueColumn].Text = Conversions.ToString(nri.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[49, valueColumn].Text = Conversions.ToString(nri.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[50, valueColumn].Text = Conversions.ToString(nri.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[51, valueColumn].Text = Conversions.ToString(nri.FullConsideration);
                    sprLTCG_Sheet1.Cells[53, valueColumn].Text = Conversions.ToString(nri.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[54, valueColumn].Text = Conversions.ToString(nri.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[55, valueColumn].Text = Conversions.ToString(nri.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[56, valueColumn].Text = Conversions.ToString(nri.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[57, valueColumn].Value = nri.BalanceCG;
                    sprLTCG_Sheet1.Cells[58, valueColumn].Value = nri.DeductionUs54F;
                    sprLTCG_Sheet1.Cells[59, valueColumn].Text = Conversions.ToString(nri.CapgainonAssets);
                }
            }

            // The NRI section 112A figures mirror the resident ones, placed 34 rows lower at rows
            // 71, 73 and 74.
            sprLTCG_Sheet1.Cells[71, valueColumn].Value = ltcg.NRISaleOfEquityShareUs112A.BalanceCG;
            sprLTCG_Sheet1.Cells[73, valueColumn].Value = ltcg.NRISaleOfEquityShareUs112A.DeductionUs54F;
            sprLTCG_Sheet1.Cells[74, valueColumn].Value = ltcg.NRISaleOfEquityShareUs112A.CapgainonAssets;

            // Foreign-asset figures fill rows 76 to 81 as text.
            var foreignAsset = ltcg.NRISaleofForeignAsset;
            sprLTCG_Sheet1.Cells[76, valueColumn].Text = Conversions.ToString(foreignAsset.SaleonSpecAsset);
            sprLTCG_Sheet1.Cells[77, valueColumn].Text = Conversions.ToString(foreignAsset.DednSpecAssetus115);
            sprLTCG_Sheet1.Cells[78, valueColumn].Text = Conversions.ToString(foreignAsset.BalonSpeciAsset);
            sprLTCG_Sheet1.Cells[79, valueColumn].Text = Conversions.ToString(foreignAsset.SaleOtherSpecAsset);
            sprLTCG_Sheet1.Cells[80, valueColumn].Text = Conversions.ToString(foreignAsset.DednOtherSpecAssetus115);
            sprLTCG_Sheet1.Cells[81, valueColumn].Text = Conversions.ToString(foreignAsset.BalOtherthanSpecAsset);

            // Other-asset figures fill rows 84 to 94. Rows 89 and 95 onward are handled
            // separately.
            var otherAsset = ltcg.SaleofAssetNA;
            sprLTCG_Sheet1.Cells[84, valueColumn].Text = Conversions.ToString(otherAsset.FullValueConsdRecvUnqshr);
            sprLTCG_Sheet1.Cells[85, valueColumn].Text = Conversions.ToString(otherAsset.FairMrktValueUnqshr);
            sprLTCG_Sheet1.Cells[86, valueColumn].Text = Conversions.ToString(otherAsset.FullValueConsdSec50CA);
            sprLTCG_Sheet1.Cells[87, valueColumn].Text = Conversions.ToString(otherAsset.FullValueConsdOthUnqshr);
            sprLTCG_Sheet1.Cells[88, valueColumn].Text = Conversions.ToString(otherAsset.FullConsideration);
            sprLTCG_Sheet1.Cells[90, valueColumn].Text = Conversions.ToString(otherAsset.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[91, valueColumn].Text = Conversions.ToString(otherAsset.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[92, valueColumn].Text = Conversions.ToString(otherAsset.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[93, valueColumn].Text = Conversions.ToString(otherAsset.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[94, valueColumn].Text = Conversions.ToString(otherAsset.BalanceCG);

            // This follows the same path as the slump-sale exemption, using the label tag at row
            // 95. The grand total goes to row 95 of the value column.
            if (otherAsset.ExemptionOrDednUs54 != null)
            {
                if (otherAsset.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                {
                    string description = Conversions.ToString(sprLTCG_Sheet1.Cells[95, 2].Tag);
                    var otherExemption = otherAsset.ExemptionOrDednUs54;
                    deductionDetails = otherExemption.ExemptionOrDednUs54Dtls;
                    ImportCGDeduction(description, ref deductionDetails);
                    otherExemption.ExemptionOrDednUs54Dtls = (List<ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson>)deductionDetails;
                }
                sprLTCG_Sheet1.Cells[95, valueColumn].Text = Conversions.ToString(otherAsset.ExemptionOrDednUs54.ExemptionGrandTotal);
            }
            sprLTCG_Sheet1.Cells[96, valueColumn].Text = Conversions.ToString(otherAsset.CapgainonAssets);
            sprLTCG_Sheet1.Cells[97, valueColumn].Text = ltcg.UnutilizedLtcgFlag;

            // Each earlier-year unutilized entry becomes a row in dtLTCG_DeemedInc. Row 98
            // receives the sum of the AmtUnutilized figures, each read with Conversion.Val.
            if (ltcg.UnutilizedCg != null)
            {
                double unutilizedTotal = 0;
                foreach (var unutilized in ltcg.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    row = dtLTCG_DeemedInc.NewRow();
                    row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    row["AY"] = TPITRMod1.strAY;
                    row["Description"] = sprLTCG_Sheet1.Cells[98, 2].Tag;
                    row["Col1"] = unutilized.PrvYrInWhichAsstTrnsfrd;
                    row["Col2"] = unutilized.SectionClmd;
                    // A year of four or more characters is widened to a year range from its third
                    // and fourth characters. For "2019", Substring(2, 2) gives "19", which plus 1
                    // is 20, so Col3 becomes "2019-20". Shorter values leave Col3 unset.
                    if (Strings.Len(unutilized.YrInWhichAssetAcq) >= 4)
                    {
                        row["Col3"] = unutilized.YrInWhichAssetAcq + "-" + (Conversion.Val(unutilized.YrInWhichAssetAcq.Substring(2, 2)) + 1).ToString();
                    }
                    row["Col4"] = unutilized.AmtUtilized;
                    row["Col5"] = unutilized.AmtUnutilized;
                    unutilizedTotal += Conversion.Val(unutilized.AmtUnutilized);
                    row["ITRType"] = "ITR-3";
                    dtLTCG_DeemedInc.Rows.Add(row);
                }
                // The total is written only when UnutilizedCg exists. It is 0 when the list has no
                // entries.
                sprLTCG_Sheet1.Cells[98, valueColumn].Value = unutilizedTotal;
            }

            sprLTCG_Sheet1.Cells[99, valueColumn].Text = Conversions.ToString(ltcg.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[100, valueColumn].Text = Conversions.ToString(ltcg.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[101, valueColumn].Text = Conversions.ToString(ltcg.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[102, valueColumn].Text = Conversions.ToString(ltcg.PassThrIncNatureLTCGUs112A);
            sprLTCG_Sheet1.Cells[103, valueColumn].Text = Conversions.ToString(ltcg.PassThrIncNatureLTCG10Per);
            sprLTCG_Sheet1.Cells[104, valueColumn].Text = Conversions.ToString(ltcg.PassThrIncNatureLTCG20Per);

            // DTAA entries fill sprDeduct9 starting at row 0, one row per entry, across ten
            // columns. A flag of "Y" shows "Yes" and any other value shows "No".
            if (ltcg.NRICgDTAA != null)
            {
                int dtaaRow = 0;
                foreach (var dtaa in ltcg.NRICgDTAA.NRIDTAADtls)
                {
                    sprDeduct9_Sheet1.Cells[dtaaRow, 0].Text = Conversions.ToString(dtaa.DTAAamt);
                    sprDeduct9_Sheet1.Cells[dtaaRow, 1].Text = dtaa.ItemNoincl;
                    sprDeduct9_Sheet1.Cells[dtaaRow, 2].Text = dtaa.CountryName;
                    sprDeduct9_Sheet1.Cells[dtaaRow, 3].Text = dtaa.CountryCodeExcludingIndia;
                    sprDeduct9_Sheet1.Cells[dtaaRow, 4].Text = dtaa.DTAAarticle;
                    sprDeduct9_Sheet1.Cells[dtaaRow, 5].Text = Conversions.ToString(dtaa.RateAsPerTreaty);
                    sprDeduct9_Sheet1.Cells[dtaaRow, 6].Text = dtaa.TaxRescertifiedFlag == "Y" ? "Yes" : "No";
                    sprDeduct9_Sheet1.Cells[dtaaRow, 7].Text = dtaa.SecITAct;
                    sprDeduct9_Sheet1.Cells[dtaaRow, 8].Text = Conversions.ToString(dtaa.RateAsPerITAct);
                    sprDeduct9_Sheet1.Cells[dtaaRow, 9].Text = Conversions.ToString(dtaa.ApplicableRate);
                    dtaaRow++;
                }
            }

            // The summary text boxes are filled last, after all the grid cells above them are set.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ltcg.TotalAmtDeemedLtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ltcg.TotalAmtTaxUsDTAALtcg);
            txtTotalLTCG.Text = Conversions.ToString(ltcg.TotalLTCG);
            // Both handlers are called directly after every value is in place, the grid change
            // first and the button click second. The form's own logic thereby runs on the imported
            // figures.
            sprDeduct9_Change(null, null);
            btnLTCG9_Click(new object(), new EventArgs());
        }
    }
}
