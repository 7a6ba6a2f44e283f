/*
 * Copies the long-term capital gain part of an ITR-5 return, already deserialised into the
 * ITR5Json object graph, into the form's spread sheets, text boxes and detail DataTables. The
 * numbered JSON groups each go into a fixed block of rows on sprLTCGLand_Sheet1, sprLTCG_Sheet1 or
 * sprDeduct9_Sheet1. Repeating detail lists go into rows of form-level tables that carry the
 * assessee number, assessment year, a description taken from a grid cell's Tag and the literal
 * "ITR-5". The land loop uses the form-level counter i, and the treaty loop uses the form-level
 * counter j. Once everything is in place, two of the form's own event handlers run so that their
 * logic works on the loaded values.
 */
using System;
using System.CodeDom.Compiler;
using System.ComponentModel;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using Microsoft.VisualBasic.FileIO;
using MySql.Data.MySqlClient;
using Newtonsoft.Json;
using static BriteRex.API21.ITR5U_24MainJson.ITRJson;

namespace ElveTra
{
    public partial class frmITR5U_24 : System.Windows.Forms.Form
    {
        /// <summary>
        /// The JSON object is passed by ref, but this method only reads it. Every block checks its
        /// parent node for null and skips the block when it is missing, so a partial return leaves
        /// the untouched cells as they were.
        /// </summary>
        private void ImportLongTermCapGain(ref ITR5Json ITR5)
        {
            //Long-term CapGain
            int intCol = 4;
            // With no ScheduleCG the method returns without touching any control, and the two
            // handlers at the end are not called either.
            if (!(ITR5.ScheduleCG == null))
            {
                // The text boxes at the end are filled whenever ScheduleCG exists, even if
                // LongTermCapGain is null.
                if (!(ITR5.ScheduleCG.LongTermCapGain == null))
                {
                    // 2-C - Land/Building - Details
                    if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild == null))
                    {
                        // Each land or building sale gets its own column on sprLTCGLand_Sheet1,
                        // starting at column 4.
                        if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls == null))
                        {
                            // i is a form field, not a local, so it also serves as the column
                            // index and the property number inside the loop.
                            i = 4;
                            foreach (ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson objTemp in ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                            {
                                // The sheet grows one column at a time, only when the next
                                // property would fall past the last column. SprLandWidth is then
                                // called with the sheet after each new column, so the added column
                                // goes through it before any cells are filled.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    sprLTCGLand_Sheet1.ColumnCount += 1;
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }

                                // Conversions.ToString turns each JSON value into the cell text.
                                // Rows 5 and 15 are not set in this loop, and row 13 is only set
                                // below when exemption data exists.
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(objTemp.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(objTemp.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(objTemp.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(objTemp.Reduction48iii);
                                sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(objTemp.AquisitCost);
                                sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(objTemp.AquisitCostIndex);
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(objTemp.ImproveCost);

                                // This table is emptied at the start of each property's pass,
                                // before that property's improvement rows are added.
                                dtLTCG_Improve.Clear();

                                // Each improvement-cost entry becomes one row of dtLTCG_Improve,
                                // keyed to its property by Col1.
                                if (!(objTemp.CostOfImprovements == null))
                                {
                                    if (!(objTemp.CostOfImprovements.CostOfImprovementsDtls == null))
                                    {
                                        foreach (ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson objTemp2 in objTemp.CostOfImprovements.CostOfImprovementsDtls)
                                        {
                                            // Columns Col2 to Col4 hold the improvement cost, its
                                            // date and its indexed cost, in that order.
                                            var dr = dtLTCG_Improve.NewRow();
                                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            dr["AY"] = TPITRMod1.strAY;
                                            // The description comes from the Tag of the fixed cell
                                            // at row 9, column 3, not from the current property's
                                            // column.
                                            dr["Description"] = sprLTCGLand_Sheet1.Cells[9, 3].Tag;
                                            // Col1 turns the sheet column back into a property
                                            // number that starts at 1. For example, the first
                                            // property in column 4 gives 1, and the third (i = 6)
                                            // gives 3.
                                            dr["Col1"] = i - 3;
                                            dr["Col2"] = objTemp2.ImproveCost;
                                            dr["Col3"] = objTemp2.ImproveDate;
                                            dr["Col4"] = objTemp2.CostOfImpIndex;
                                            dr["ITRType"] = "ITR-5";
                                            dtLTCG_Improve.Rows.Add(dr);
                                        }
                                    }
                                }
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(objTemp.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(objTemp.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(objTemp.Balance);

                                // Purchase and sale dates are only written when Information.IsDate
                                // accepts them, and they are shown as dd/MM/yyyy. An unparsable or
                                // missing date leaves the cell unchanged.
                                if (Information.IsDate(objTemp.DateofPurchase))
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(objTemp.DateofPurchase), "dd/MM/yyyy");

                                if (Information.IsDate(objTemp.DateofSale))
                                    sprLTCGLand_Sheet1.Cells[17, i].Text = Strings.Format(Conversions.ToDate(objTemp.DateofSale), "dd/MM/yyyy");

                                // Section 54-style exemption entries go to dtLTCG_LandDed with the
                                // section code and amount. The description is the Tag of row 13 in
                                // the current property's column.
                                if (!(objTemp.ExemptionOrDednUs54 == null))
                                {
                                    if (!(objTemp.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls == null))
                                    {
                                        foreach (ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson objTemp3 in objTemp.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                        {
                                            {
                                                var dr = dtLTCG_LandDed.NewRow();
                                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                                dr["AY"] = TPITRMod1.strAY;
                                                dr["Description"] = sprLTCGLand_Sheet1.Cells[13, i].Tag;
                                                dr["Col1"] = i - 3;
                                                dr["Col2"] = objTemp3.ExemptionSecCode;
                                                dr["Col3"] = objTemp3.ExemptionAmount;
                                                dr["ITRType"] = "ITR-5";
                                                dtLTCG_LandDed.Rows.Add(dr);
                                            }
                                        }
                                    }

                                    // Row 13 is turned into a button cell. Its caption is
                                    // "Details" when the grand total is zero, and the total itself
                                    // otherwise. For example, a total of 2500 shows "2500" and a
                                    // total of 0 shows "Details".
                                    var buttonCellType13 = new ButtonCellType();
                                    if (Conversion.Val(objTemp.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d)
                                        buttonCellType13.Text = "Details";
                                    else
                                        buttonCellType13.Text = Conversions.ToString(Conversion.Val(objTemp.ExemptionOrDednUs54.ExemptionGrandTotal));

                                    // The cell's Value keeps the numeric total from
                                    // Conversion.Val, separate from the button caption, and is 0
                                    // when the caption reads "Details".
                                    sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(objTemp.ExemptionOrDednUs54.ExemptionGrandTotal);
                                    sprLTCGLand_Sheet1.Cells[13, i].CellType = buttonCellType13;
                                }
                                sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(objTemp.CapgainonAssets);

                                // Each buyer of the immovable property becomes one row of
                                // dtLTCG_Land. It holds the buyer's name, PAN, Aadhaar, share
                                // percentage, amount, address, PIN and state.
                                if (!(objTemp.TrnsfImmblPrprty == null))
                                {
                                    if (!(objTemp.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls == null))
                                    {
                                        foreach (ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson objTemp4 in objTemp.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                        {
                                            {
                                                var dr = dtLTCG_Land.NewRow();
                                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                                dr["AY"] = TPITRMod1.strAY;
                                                // The description is the Tag of row 15 in the
                                                // current property's column.
                                                dr["Description"] = sprLTCGLand_Sheet1.Cells[15, i].Tag;
                                                dr["Col1"] = i - 3;
                                                dr["Col2"] = objTemp4.NameOfBuyer;
                                                dr["Col3"] = objTemp4.PANofBuyer;
                                                dr["Col4"] = objTemp4.AaadhaarOfBuyer;
                                                dr["Col5"] = objTemp4.PercentageShare;
                                                dr["Col6"] = objTemp4.Amount;
                                                dr["Col7"] = objTemp4.AddressOfProperty;
                                                dr["Col8"] = objTemp4.PinCode;
                                                // The state code goes through DecodeState before it
                                                // is stored, so Col9 holds that method's result
                                                // rather than the raw code.
                                                dr["Col9"] = TPITRMod1.DecodeState(objTemp4.StateCode);
                                                dr["ITRType"] = "ITR-5";
                                                dtLTCG_Land.Rows.Add(dr);
                                            }
                                        }
                                    }
                                }
                                // Moving to the next column means each property's data, cells and
                                // detail rows all share the same i.
                                i += 1;
                            }
                        }
                    }


                    // 2-c - Slump Sale 
                    if (!(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg == null))
                    {
                        // Slump sale values fill rows 1 to 5 of column 4 on the main LTCG sheet.
                        sprLTCG_Sheet1.Cells[1, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);

                        // dtLTCG_2a is cleared before use, so it ends with at most one row: the
                        // FMV pair for the slump sale.
                        dtLTCG_2a.Clear();
                        // The FMV row is only added when FullConsideration is present. Otherwise
                        // the table stays empty even though the cells above were written.
                        if (!(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration == null))
                        {
                            var dr = dtLTCG_2a.NewRow();
                            dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            dr["AY"] = TPITRMod1.strAY;
                            // The description comes from the Tag of row 1, column 2.
                            dr["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                            dr["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEii;
                            dr["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEiii;
                            dr["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(dr);
                        }
                    }


                    // 2-C - 9-A - Sale of bonds in the foreign currency
                    if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr == null))
                    {
                        // Foreign-currency bond sales fill row 7, deductions under section 48 fill
                        // rows 9 to 13, and the balance goes in row 14. Row 8 is not written here.
                        sprLTCG_Sheet1.Cells[7, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                        // When DeductSec48 is missing, rows 9 to 13 keep whatever they held
                        // before, but the balance in row 14 is still written.
                        if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 == null))
                        {
                            sprLTCG_Sheet1.Cells[9, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[10, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[11, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[12, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[13, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[14, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                    }

                    // 2-C - 9-B - SaleofdebentSpecifiedAcquired
                    if (!(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable == null))

                    {
                        if (!(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls == null))
                        {
                            // Sales under the section 112 proviso use the same layout as the bond
                            // block, shifted down: rows 18, then 20 to 24, then 25.
                            sprLTCG_Sheet1.Cells[18, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                            if (!(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 == null))
                            {
                                sprLTCG_Sheet1.Cells[20, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.Reduction48iii);
                                sprLTCG_Sheet1.Cells[21, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[22, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[23, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[24, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                            }

                            sprLTCG_Sheet1.Cells[25, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                        }
                    }

                    // 2-C - 10 - SaleofEquityCapAssetsUs112APrvYr
                    if (!(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A == null))
                    {
                        // For section 112A equity sales only the capital gain figure is shown, in
                        // row 42.
                        sprLTCG_Sheet1.Cells[42, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
                    }

                    // Non-Resident

                    // 7-A - LongtermcapGainNR

                    if (!(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48 == null))
                    {
                        // The non-resident section 48 proviso block contributes only its balance,
                        // in row 44.
                        sprLTCG_Sheet1.Cells[44, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                    }

                    // 7-B - 112andProvoleCapGainNR

                    if (!(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115 == null))
                    {
                        if (!(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls == null))
                        {
                            // All entries write to the same cells in column 4, so after the loop
                            // rows 47 to 60 show the last entry in the list.
                            foreach (ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson objTmp in ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                            {
                                // The section code is assigned through Value, not Text, unlike the
                                // other cells in this block.
                                sprLTCG_Sheet1.Cells[47, intCol].Value = objTmp.SectionCode;
                                sprLTCG_Sheet1.Cells[49, intCol].Text = Conversions.ToString(objTmp.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[50, intCol].Text = Conversions.ToString(objTmp.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[51, intCol].Text = Conversions.ToString(objTmp.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[52, intCol].Text = Conversions.ToString(objTmp.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[53, intCol].Text = Conversions.ToString(objTmp.FullConsideration);
                                if (!(objTmp.DeductSec48 == null))
                                {
                                    sprLTCG_Sheet1.Cells[55, intCol].Text = Conversions.ToString(objTmp.DeductSec48.Reduction48iii);
                                    sprLTCG_Sheet1.Cells[56, intCol].Text = Conversions.ToString(objTmp.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[57, intCol].Text = Conversions.ToString(objTmp.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[58, intCol].Text = Conversions.ToString(objTmp.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[59, intCol].Text = Conversions.ToString(objTmp.DeductSec48.TotalDedn);
                                }
                                sprLTCG_Sheet1.Cells[60, intCol].Text = Conversions.ToString(objTmp.BalanceCG);
                            }
                        }
                    }


                    // 7-C - LongtermcapGainBalance
                    if (!(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A == null))
                    {
                        // The non-resident section 112A equity gain goes in row 77.
                        sprLTCG_Sheet1.Cells[77, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
                    }

                    // 7-D - SaleofAssetNA
                    if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA == null))

                    {
                        // Sales of assets not covered elsewhere use rows 80 to 84 for
                        // consideration, 86 to 90 for deductions, 91 for the balance, 92 for
                        // exemptions and 93 for the final gain.
                        sprLTCG_Sheet1.Cells[80, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[81, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[82, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[83, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[84, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
                        if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48 == null))
                        {
                            sprLTCG_Sheet1.Cells[86, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[87, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[88, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[89, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[90, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
                        }

                        sprLTCG_Sheet1.Cells[91, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);


                        // Exemption entries for this block go to dtLTCG_9dDed with the section
                        // code in Col1 and the amount in Col2. Unlike the land table, these rows
                        // have no property number.
                        if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54 == null))
                        {
                            if (!(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls == null))
                            {
                                foreach (ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson objTemp in ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                {
                                    var dr = dtLTCG_9dDed.NewRow();
                                    dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dr["AY"] = TPITRMod1.strAY;
                                    // The description is the Tag of row 92, column 3.
                                    dr["Description"] = sprLTCG_Sheet1.Cells[92, 3].Tag;
                                    dr["Col1"] = objTemp.ExemptionSecCode;
                                    dr["Col2"] = objTemp.ExemptionAmount;
                                    dr["ITRType"] = "ITR-5";
                                    dtLTCG_9dDed.Rows.Add(dr);
                                }
                            }

                            // The grand total is shown as plain text here, not as a button as on
                            // the land sheet.
                            sprLTCG_Sheet1.Cells[92, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }

                        // Row 93 is written even when no exemption data exists.
                        sprLTCG_Sheet1.Cells[93, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
                    }



                    // 8-A - DeemedCg

                    switch (ITR5.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag ?? "")
                    {
                        // The flag comes through ?? "", so null and every value other than "Y" or
                        // "No" blank row 94. Only "Y" shows "Yes", and only "No" shows "No".
                        case "Y":
                            {
                                sprLTCG_Sheet1.Cells[94, intCol].Text = "Yes";
                                break;
                            }
                        case "No":
                            {
                                sprLTCG_Sheet1.Cells[94, intCol].Text = "No";
                                break;
                            }
                        default:
                            {
                                sprLTCG_Sheet1.Cells[94, intCol].Text = "";
                                break;
                            }
                    }

                    // Each prior-year unutilised gain entry becomes one row of dtLTCG_DeemedInc.
                    // It holds the year of transfer, the section claimed, the year of acquisition
                    // and the utilised and unutilised amounts.
                    if (!(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg == null))
                    {
                        // YearlyDet
                        if (!(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls == null))
                        {
                            foreach (ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson objTemp in ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                            {
                                var dr = dtLTCG_DeemedInc.NewRow();
                                dr["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                dr["AY"] = TPITRMod1.strAY;
                                // The description is the Tag of row 102 in column 4.
                                dr["Description"] = sprLTCG_Sheet1.Cells[102, intCol].Tag;
                                dr["Col1"] = objTemp.PrvYrInWhichAsstTrnsfrd;
                                dr["Col2"] = objTemp.SectionClmd;
                                dr["Col3"] = objTemp.YrInWhichAssetAcq;
                                dr["Col4"] = objTemp.AmtUtilized;
                                dr["Col5"] = objTemp.AmtUnutilized;
                                dr["ITRType"] = "ITR-5";
                                dtLTCG_DeemedInc.Rows.Add(dr);
                            }
                        }
                    }

                    // Rows 96 to 102 are written on every import that has LongTermCapGain, with no
                    // null check on the individual values.
                    sprLTCG_Sheet1.Cells[96, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[97, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45iv);
                    sprLTCG_Sheet1.Cells[98, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[99, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[100, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);

                    // The pass-through LTCG amounts for the two rates go in rows 101 and 102.
                    sprLTCG_Sheet1.Cells[101, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                    sprLTCG_Sheet1.Cells[102, intCol].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);

                    // 9-Sale/Transfer in respect of Property Situated outside India covered by Double Tax avoidance agreement

                    if (!(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA == null))
                    {
                        // Treaty entries fill sprDeduct9_Sheet1 one row each, starting at row 0.
                        if (!(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls == null))
                        {
                            // j is a form field, used here as the target row index.
                            j = 0;

                            foreach (ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson objTemp in ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                            {
                                // The test compares the total entry count, not j, with RowCount -
                                // 1, so a row can be added on several passes. For example, with 3
                                // entries and 2 rows the sheet grows to 3, then 4, then 5 rows
                                // while the entries fill rows 0 to 2.
                                if (ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1)
                                    sprDeduct9_Sheet1.RowCount += 1;

                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(objTemp.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = objTemp.ItemNoincl;
                                // Column 2 shows the country name and code joined by a hyphen, and
                                // column 3 repeats the code alone.
                                sprDeduct9_Sheet1.Cells[j, 2].Text = objTemp.CountryName + "-" + objTemp.CountryCode;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = objTemp.CountryCode;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = objTemp.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(objTemp.RateAsPerTreaty);
                                // The residency-certificate flag shows "Yes" only for an exact "Y"
                                // (CompareString with false as its third argument does a binary
                                // comparison). Any other value shows "No".
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(objTemp.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = objTemp.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(objTemp.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(objTemp.ApplicableRate);
                                j += 1;
                            }
                        }
                    }

                    // The DTAA totals and the total LTCG are only written when LongTermCapGain
                    // exists.
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    txtTotalLTCG.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalLTCG);
                }

                // The schedule-wide totals come from ScheduleCG itself, so they are written even
                // when LongTermCapGain is null.
                txtTotalCG.Text = Conversions.ToString(ITR5.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR5.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR5.ScheduleCG.IncChargeableHeadCapGain);


                // Both handlers are called with a null sender and null arguments, after every cell
                // and table above is filled, so they act on the imported data. They must not rely
                // on either argument.
                sprDeduct9_Change(null, null);
                btnLTCG9_Click(null, null);
            }
        }
    }
}
