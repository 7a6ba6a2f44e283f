/*
 * Copies the long-term capital gains part of a parsed ITR-7 JSON model into the form's spread
 * sheets, text boxes and detail DataTables. Each land or building sale gets its own column in
 * sprLTCGLand_Sheet1, starting at column 4. The list parts of each sale (improvement costs,
 * section 54 exemptions and buyers) become rows in dtLTCG_Improve, dtLTCG_LandDed and dtLTCG_Land.
 * The other LTCG categories fill fixed rows of column 4 in sprLTCG_Sheet1, and DTAA entries fill
 * rows of sprDeduct9_Sheet1. Every DataTable row is stamped with TPITRMod1.intAssesseeNo and
 * strAY, so both must be set before the import runs.
 */
using System;
using System.ComponentModel;
using System.Data;
using System.IO;
using System.IO.Compression;
using System.Runtime.CompilerServices;
using System.Windows.Forms;
using DataTable = System.Data.DataTable;
using Interaction = Microsoft.VisualBasic.Interaction;
using Information = Microsoft.VisualBasic.Information;
using Conversion = Microsoft.VisualBasic.Conversion;
using File = System.IO.File;
using Conversions = Microsoft.VisualBasic.CompilerServices.Conversions;
using Operators = Microsoft.VisualBasic.CompilerServices.Operators;
using Strings = Microsoft.VisualBasic.Strings;
using DateAndTime = Microsoft.VisualBasic.DateAndTime;
using FarPoint.CalcEngine;
using FarPoint.Win;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using FarPoint.Win.Spread.Model;




namespace ElveTra
{
    public partial class frmITR7_24
    {
        /// <summary>
        /// Only some levels of the model are null-checked. ScheduleCG, LongTermCapGain,
        /// SlumpSaleInLtcg, SaleofBondsDebntr, SaleOfEquityShareUs112A and SaleofAssetNA are
        /// dereferenced directly, so a model that lacks any of them throws NullReferenceException
        /// partway through. Anything written before the exception stays in the sheets and tables.
        /// </summary>
        private void ImportLTCG(ref BriteRex.API21.ITR7_24MainJson.ITR7Json ITR7)
        {
            // LTCG Sale of Lands and Building data import
            short iCol = 0; short iCol1;
            // With no land or building sales, the sheet keeps its current columns and the import
            // moves straight on to the slump sale and later sections.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild))
            {
                foreach (var stype_loopVariable in ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                {
                    var stype = stype_loopVariable;
                    // iCol is the zero-based index of the sale, and its data goes in column iCol +
                    // 4. Example: with ColumnCount 5, the second sale (iCol 1) needs column 5;
                    // since 5 >= 5, the count grows to 6. One column is added per pass, which is
                    // enough because iCol only ever rises by one.
                    if (iCol + 4 >= sprLTCGLand_Sheet1.ColumnCount)
                    {
                        sprLTCGLand_Sheet1.ColumnCount += 1;
                        // The column count has just changed, so the width helper is called on the
                        // sheet again to size the new column.
                        TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                    }

                    // Each date is written only if it parses. If it does not, the cell keeps
                    // whatever text it already had. Parsed dates show as day/month/year, for
                    // example "05/03/2021".
                    if (Information.IsDate(stype.DateofPurchase))
                        sprLTCGLand_Sheet1.Cells[15, iCol + 4].Text = Strings.Format(Conversions.ToDate(stype.DateofPurchase), "dd/MM/yyyy");
                    if (Information.IsDate(stype.DateofSale))
                        sprLTCGLand_Sheet1.Cells[16, iCol + 4].Text = Strings.Format(Conversions.ToDate(stype.DateofSale), "dd/MM/yyyy");
                    // Amount fields are put into Value, so the cell keeps the model's own object,
                    // while dates go into Text as formatted strings.
                    sprLTCGLand_Sheet1.Cells[2, iCol + 4].Value = stype.FullConsideration;
                    sprLTCGLand_Sheet1.Cells[3, iCol + 4].Value = stype.PropertyValuation;
                    sprLTCGLand_Sheet1.Cells[4, iCol + 4].Value = stype.FullConsideration50C;
                    sprLTCGLand_Sheet1.Cells[6, iCol + 4].Value = stype.AquisitCost;
                    sprLTCGLand_Sheet1.Cells[7, iCol + 4].Value = stype.AquisitCostIndex;
                    sprLTCGLand_Sheet1.Cells[8, iCol + 4].Value = stype.ImproveCost;
                    dtLTCG_Improve.Clear();
                    // Improvements are read only when both the container and its list are present.
                    // Otherwise no improvement rows are added for this sale.
                    if (!Information.IsNothing(stype.CostOfImprovements) && !Information.IsNothing(stype.CostOfImprovements.CostOfImprovementsDtls))
                    {
                        foreach (var improvement in stype.CostOfImprovements.CostOfImprovementsDtls)
                        {
                            // Each row must match dtLTCG_Improve's columns by name. A DataRow
                            // indexer given an unknown column name throws ArgumentException.
                            DataRow row7 = dtLTCG_Improve.NewRow();
                            row7["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row7["AY"] = TPITRMod1.strAY;
                            // The Description comes from the Tag of the improvement-cost cell in
                            // fixed column 3, not from the sale's own column.
                            row7["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
                            // Col1 is the sale's one-based position and links the detail row to
                            // its sheet column. The first sale (iCol 0) sits in column 4 and gets
                            // Col1 = 1.
                            row7["Col1"] = iCol + 1;
                            row7["Col2"] = improvement.ImproveCost;
                            row7["Col3"] = improvement.ImproveDate;
                            row7["Col4"] = improvement.CostOfImpIndex;
                            row7["ITRType"] = "ITR-7";
                            dtLTCG_Improve.Rows.Add(row7);
                        }
                    }

                    sprLTCGLand_Sheet1.Cells[9, iCol + 4].Value = stype.ExpOnTrans;
                    sprLTCGLand_Sheet1.Cells[10, iCol + 4].Value = stype.TotalDedn;
                    // Balance goes through Conversion.Val, which stores a double. Non-numeric text
                    // turns into its leading numeric part, or 0 if there is none.
                    sprLTCGLand_Sheet1.Cells[11, iCol + 4].Value = Conversion.Val(stype.Balance);
                    iCol1 = 0;
                    // Row 12 becomes a button cell only when the section 54 block exists. If it is
                    // absent, row 12 keeps its previous cell type and value.
                    if (!Information.IsNothing(stype.ExemptionOrDednUs54))
                    {
                        if (!Information.IsNothing(stype.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                        {
                            foreach (var exemption in stype.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                            {
                                DataRow row8 = dtLTCG_LandDed.NewRow();
                                row8["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row8["AY"] = TPITRMod1.strAY;
                                // In this table the Description comes from the Tag of the
                                // exemption cell in the sale's own column.
                                row8["Description"] = sprLTCGLand_Sheet1.Cells[12, iCol + 4].Tag;
                                row8["Col1"] = iCol + 1;
                                row8["Col2"] = exemption.ExemptionSecCode;
                                row8["Col3"] = exemption.ExemptionAmount;
                                row8["ITRType"] = "ITR-7";
                                dtLTCG_LandDed.Rows.Add(row8);
                                iCol1 = (short)(iCol1 + 1);
                            }
                        }

                        // A new ButtonCellType is made for each sale, so every column's button has
                        // its own caption.
                        var with_11 = new FarPoint.Win.Spread.CellType.ButtonCellType();
                        // The caption depends on the numeric total. A total of 0, or one that is
                        // missing or non-numeric, shows "Details". Otherwise the number is shown;
                        // for example, "150000" gives the caption "150000".
                        if (Conversion.Val(stype.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                        {
                            with_11.Text = "Details";
                        }
                        else
                        {
                            with_11.Text = Conversions.ToString(Conversion.Val(stype.ExemptionOrDednUs54.ExemptionGrandTotal));
                        }

                        // The numeric total is also stored as the cell's Value, apart from the
                        // button caption.
                        sprLTCGLand_Sheet1.Cells[12, iCol + 4].Value = Conversion.Val(stype.ExemptionOrDednUs54.ExemptionGrandTotal);
                        sprLTCGLand_Sheet1.Cells[12, iCol + 4].CellType = with_11;
                    }

                    sprLTCGLand_Sheet1.Cells[13, iCol + 4].Text = Conversions.ToString(stype.CapgainonAssets);
                    iCol1 = 0;
                    // Only the container is checked here. TrnsfImmblPrprtyDtls itself is
                    // enumerated without a null check.
                    if (!Information.IsNothing(stype.TrnsfImmblPrprty))
                    {
                        foreach (var buyer in stype.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                        {
                            DataRow row9 = dtLTCG_Land.NewRow();
                            row9["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row9["AY"] = TPITRMod1.strAY;
                            row9["Description"] = sprLTCGLand_Sheet1.Cells[14, iCol + 4].Tag;
                            row9["Col1"] = iCol + 1;
                            row9["Col2"] = buyer.NameOfBuyer;
                            row9["Col3"] = buyer.PANofBuyer;
                            row9["Col4"] = buyer.AaadhaarOfBuyer;
                            row9["Col5"] = buyer.PercentageShare;
                            row9["Col6"] = buyer.Amount;
                            row9["Col7"] = buyer.AddressOfProperty;
                            row9["Col8"] = buyer.PinCode;
                            // The state code is passed through TPITRMod1.DecodeState before it is
                            // stored, so Col9 holds that method's result, not the raw code.
                            row9["Col9"] = TPITRMod1.DecodeState(buyer.StateCode);
                            row9["ITRType"] = "ITR-7";
                            dtLTCG_Land.Rows.Add(row9);
                            iCol1 = (short)(iCol1 + 1);
                        }
                    }

                    // Incremented last, so every write in this pass uses the same column and Col1
                    // value.
                    iCol = (short)(iCol + 1);
                }
            }
            // The slump-sale detail row is added only when FullConsideration is present. The sheet
            // cells below are written either way.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration))
            {
                DataRow row10 = dtLTCG_2a.NewRow();
                row10["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                row10["AY"] = TPITRMod1.strAY;
                // The Tag of the slump-sale row's label cell becomes this row's Description.
                row10["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                row10["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEii;
                row10["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEiii;
                row10["ITRType"] = "ITR-7";
                dtLTCG_2a.Rows.Add(row10);
            }

            // Every value in sprLTCG_Sheet1 goes in column 4. The row number alone picks which
            // line of the schedule is filled.
            short iCol2 = 4;
            sprLTCG_Sheet1.Cells[1, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
            sprLTCG_Sheet1.Cells[2, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
            sprLTCG_Sheet1.Cells[3, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
            sprLTCG_Sheet1.Cells[5, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);
            sprLTCG_Sheet1.Cells[7, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
            sprLTCG_Sheet1.Cells[9, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[10, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[11, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[12, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[13, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
            // Rows 16 to 23 are left alone when there is no Proviso112Applicable block.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable))
            {
                // The ?? "" turns a null section code into an empty string, so it falls to the
                // default branch and clears the description cell instead of failing in the switch.
                switch (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112SectionCode ?? "")
                {
                    case "22":
                        {
                            sprLTCG_Sheet1.Cells[16, iCol2].Text = "Listed Securities or Units or Zero Coupon Bonds where proviso under section 112(1) is applicable(taxable about 10% without indexation benefit)";
                            break;
                        }

                    case "5ACA1b":
                        {
                            sprLTCG_Sheet1.Cells[16, iCol2].Text = "GDR of an Indian company reffered in sec.115ACA";
                            break;
                        }

                    default:
                        {
                            sprLTCG_Sheet1.Cells[16, iCol2].Text = "";
                            break;
                        }
                }

                // This block assumes Proviso112Applicabledtls and its DeductSec48 are present
                // whenever Proviso112Applicable is.
                sprLTCG_Sheet1.Cells[17, iCol2].Value = ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration;
                sprLTCG_Sheet1.Cells[19, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                sprLTCG_Sheet1.Cells[20, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                sprLTCG_Sheet1.Cells[21, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                sprLTCG_Sheet1.Cells[22, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                sprLTCG_Sheet1.Cells[23, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
            }

            // The section 112A amount is stored as a raw Value, like row 37's other numeric Value
            // writes, not converted to text.
            sprLTCG_Sheet1.Cells[37, iCol2].Value = ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.SaleOfEquityShareUs112AAmt;
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48))
            {
                sprLTCG_Sheet1.Cells[44, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
            }

            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115))
            {
                // Every entry writes to the same cells in rows 45 to 57. After the loop, those
                // cells hold the values of the last entry in the list.
                foreach (var nriDetail in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                {
                    sprLTCG_Sheet1.Cells[45, iCol2].Text = nriDetail.SectionCode;
                    sprLTCG_Sheet1.Cells[47, iCol2].Text = Conversions.ToString(nriDetail.FullValueConsdRecvUnqshr);
                    sprLTCG_Sheet1.Cells[48, iCol2].Text = Conversions.ToString(nriDetail.FairMrktValueUnqshr);
                    sprLTCG_Sheet1.Cells[49, iCol2].Text = Conversions.ToString(nriDetail.FullValueConsdSec50CA);
                    sprLTCG_Sheet1.Cells[50, iCol2].Text = Conversions.ToString(nriDetail.FullValueConsdOthUnqshr);
                    sprLTCG_Sheet1.Cells[51, iCol2].Text = Conversions.ToString(nriDetail.FullConsideration);
                    sprLTCG_Sheet1.Cells[53, iCol2].Text = Conversions.ToString(nriDetail.DeductSec48.AquisitCost);
                    sprLTCG_Sheet1.Cells[54, iCol2].Text = Conversions.ToString(nriDetail.DeductSec48.ImproveCost);
                    sprLTCG_Sheet1.Cells[55, iCol2].Text = Conversions.ToString(nriDetail.DeductSec48.ExpOnTrans);
                    sprLTCG_Sheet1.Cells[56, iCol2].Text = Conversions.ToString(nriDetail.DeductSec48.TotalDedn);
                    sprLTCG_Sheet1.Cells[57, iCol2].Value = nriDetail.BalanceCG;
                }
            }

            // Row 71 is filled only when the NRI 112A block exists.
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A))
            {
                sprLTCG_Sheet1.Cells[71, iCol2].Value = ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.NRISaleOfEquityShareUs112AAmt;
            }

            // Rows 84 to 96 mirror the layout of the NRI block, but for the SaleofAssetNA
            // category.
            sprLTCG_Sheet1.Cells[84, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
            sprLTCG_Sheet1.Cells[85, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
            sprLTCG_Sheet1.Cells[86, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
            sprLTCG_Sheet1.Cells[87, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
            sprLTCG_Sheet1.Cells[88, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
            sprLTCG_Sheet1.Cells[90, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
            sprLTCG_Sheet1.Cells[91, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
            sprLTCG_Sheet1.Cells[92, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
            sprLTCG_Sheet1.Cells[93, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
            sprLTCG_Sheet1.Cells[94, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54))
            {
                if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls))
                {
                    // The Tag of the exemption label cell in column 2 is passed on as the
                    // description that goes with the deduction list.
                    string itr_obj = Conversions.ToString(sprLTCG_Sheet1.Cells[95, 2].Tag);
                    // ImportCGDeduction takes a ref object. The typed list is first placed in an
                    // object variable, then passed by reference. Afterwards, whatever the variable
                    // holds is cast back to the typed list and stored on the model, so a
                    // replacement list set by the call reaches the model. If the variable ends up
                    // holding any other type, the cast throws InvalidCastException.
                    object argCGDed2 = ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls; ImportCGDeduction(itr_obj, ref argCGDed2); var argrefCGDed2 = (System.Collections.Generic.List<BriteRex.API21.ITR7_24MainJson.ITR7Json.ScheduleCGJson.ExemptionOrDednUs54Json.ExemptionOrDednUs54DtlsJson>)argCGDed2; ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls = argrefCGDed2;
                }

                // The grand total is written whenever the section 54 block exists, even if its
                // details list is null.
                sprLTCG_Sheet1.Cells[95, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
            }

            sprLTCG_Sheet1.Cells[96, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
            // The flag string is copied as is, without conversion.
            sprLTCG_Sheet1.Cells[97, iCol2].Text = ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag;
            // Running total of the unutilized amounts, shown in row 98 after the loop.
            double sngCapGainDed = 0;
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg))
            {
                foreach (var unutilized in ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                {
                    DataRow row11 = dtLTCG_DeemedInc.NewRow();
                    row11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                    row11["AY"] = TPITRMod1.strAY;
                    // Every deemed-income row has the Tag of row 98's label cell as its
                    // Description.
                    row11["Description"] = sprLTCG_Sheet1.Cells[98, 2].Tag;
                    row11["Col1"] = unutilized.PrvYrInWhichAsstTrnsfrd;
                    row11["Col2"] = unutilized.SectionClmd;
                    // An acquisition year shorter than four characters leaves Col3 unset, so the
                    // row keeps that column's default.
                    if (Strings.Len(unutilized.YrInWhichAssetAcq) >= 4)
                    {
                        // Builds a year range from a four-digit year. For "2019", Substring(2, 2)
                        // gives "19", Val gives 19, adding 1 gives 20, and Col3 becomes "2019-20".
                        row11["Col3"] = unutilized.YrInWhichAssetAcq + "-" + (Conversion.Val(unutilized.YrInWhichAssetAcq.Substring(2, 2)) + 1).ToString();
                    }
                    row11["Col4"] = unutilized.AmtUtilized;
                    row11["Col5"] = unutilized.AmtUnutilized;
                    // Each amount passes through Val before it is added, so an empty or
                    // non-numeric amount adds 0 rather than failing. Col5 still keeps the raw
                    // value.
                    sngCapGainDed += Conversion.Val(unutilized.AmtUnutilized);
                    row11["ITRType"] = "ITR-7";
                    dtLTCG_DeemedInc.Rows.Add(row11);
                }

                // Row 98 is set only when UnutilizedCg exists. With an empty list it is set to 0.
                sprLTCG_Sheet1.Cells[98, iCol2].Value = sngCapGainDed;
            }

            // Rows 99 to 104 hold deemed and pass-through amounts, copied as text.
            sprLTCG_Sheet1.Cells[99, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[100, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
            sprLTCG_Sheet1.Cells[101, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
            sprLTCG_Sheet1.Cells[102, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
            sprLTCG_Sheet1.Cells[103, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
            sprLTCG_Sheet1.Cells[104, iCol2].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
            // LTCG - DTAA ====================================================================================
            if (!Information.IsNothing(ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA))
            {
                // DTAA entries fill sprDeduct9_Sheet1 from row 0 down, one row per entry in list
                // order.
                short iRow = 0;
                foreach (var dtaa in ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                {
                    sprDeduct9_Sheet1.Cells[iRow, 0].Text = Conversions.ToString(dtaa.DTAAamt);
                    sprDeduct9_Sheet1.Cells[iRow, 1].Text = dtaa.ItemNoincl;
                    sprDeduct9_Sheet1.Cells[iRow, 2].Text = dtaa.CountryName;
                    sprDeduct9_Sheet1.Cells[iRow, 3].Text = dtaa.CountryCodeExcludingIndia;
                    sprDeduct9_Sheet1.Cells[iRow, 4].Text = dtaa.DTAAarticle;
                    sprDeduct9_Sheet1.Cells[iRow, 5].Text = Conversions.ToString(dtaa.RateAsPerTreaty);
                    // Only the exact flag "Y" gives "Yes". Any other value, including null or
                    // lowercase "y", gives "No".
                    sprDeduct9_Sheet1.Cells[iRow, 6].Text = Conversions.ToString(Interaction.IIf(dtaa.TaxRescertifiedFlag == "Y", "Yes", "No"));
                    sprDeduct9_Sheet1.Cells[iRow, 7].Text = dtaa.SecITAct;
                    sprDeduct9_Sheet1.Cells[iRow, 8].Text = Conversions.ToString(dtaa.RateAsPerITAct);
                    sprDeduct9_Sheet1.Cells[iRow, 9].Text = Conversions.ToString(dtaa.ApplicableRate);
                    iRow = (short)(iRow + 1);
                }
            }

            // TotalAmtDeemedLtcg appears both here and in row 100 of the sheet.
            txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
            txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
            txtTotalLTCG.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalLTCG);
            // The LTCG9 button's click handler is run directly, with a new sender object and empty
            // EventArgs. It runs last, so the handler sees the sheets and text boxes after the
            // whole import has filled them.
            btnLTCG9_Click(RuntimeHelpers.GetObjectValue(new object()), new EventArgs());
        }
    }
}
