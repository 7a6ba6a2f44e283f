/*
 * Loads the long-term capital gains part of a parsed ITR-7 JSON object into this form: the
 * per-property land and building sheet, the main LTCG sheet, the DTAA sheet, several text boxes
 * and form-level detail DataTables. Each JSON section is copied only when its object is non-null,
 * and most figures go in as cell Text through Conversions.ToString. Figures from objects suffixed
 * _BE go to column 4 of the LTCG sheet and their unsuffixed or _AE counterparts to column 5.
 * Nested lists become DataTable rows stamped with the assessee number and AY from TPITRMod1 plus
 * the type "ITR-7". The form fields i and j serve as column and row cursors, and once the cells
 * are filled the code calls sprLTCGLand_Change and btnLTCG9_Click so those handlers act on the
 * imported values.
 */
using System;
using System.Runtime.CompilerServices;
using FarPoint.Win.Spread;
using FarPoint.Win.Spread.CellType;
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;

namespace ElveTra
{
    public partial class frmITR7_25
    {
        /// <summary>
        /// Walks ITR7.ScheduleCG.LongTermCapGain section by section and writes each figure into a
        /// fixed sheet cell or text box. Repeating groups become DataTable rows. If ScheduleCG is
        /// null nothing is written and neither handler at the end is called. If only
        /// LongTermCapGain is null, the three capital gains totals are still set and btnLTCG9_Click
        /// still runs.
        /// </summary>
        private void ImportLTCG(ref BriteRex.API21.ITR7_25MainJson.ITR7Json ITR7)
        {
            // Fixed target column on sprLTCG_Sheet1 for the _BE figures. Wherever a section also
            // has an unsuffixed or _AE counterpart, the code writes that counterpart to the
            // literal column 5 instead.
            int col = 4;

            // Every cell and text box below sits inside this test, so a return with no ScheduleCG
            // leaves the form exactly as it was.
            if (ITR7.ScheduleCG != null)
            {
                // Gates every long-term block. The summary totals written after this block depend
                // only on ScheduleCG.
                if (ITR7.ScheduleCG.LongTermCapGain != null)
                {
                    // The property loop, its three total text boxes and the call to
                    // sprLTCGLand_Change all run only when SaleofLandBuild is present.
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls != null)
                        {
                            // i is a form-level field, not a local, so it is reset here and keeps
                            // its last value after the method returns. Each property takes one
                            // column starting at 4. Column 3 carries the row tags read below as
                            // descriptions.
                            i = 4;
                            // Properties map to columns in list order. The first goes to column 4,
                            // the second to column 5, and so on.
                            foreach (var LTCGLand in ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)
                            {
                                // Grows the sheet one column at a time as properties run past the
                                // existing columns. For example, a sheet with 5 columns (0 to 4)
                                // holds the first property without change; for the second, i = 5
                                // >= 5, so the count becomes 6 and SprLandWidth is called to size
                                // the columns again.
                                if (i >= sprLTCGLand_Sheet1.ColumnCount)
                                {
                                    var vb = sprLTCGLand_Sheet1;
                                    vb.ColumnCount = checked(vb.ColumnCount + 1);
                                    TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                                }

                                // Rows 2 to 7 take the sale value, valuation and purchase cost
                                // figures of this property. Row 5 is not written by this import.
                                sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(LTCGLand.FullConsideration);
                                sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(LTCGLand.PropertyValuation);
                                sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(LTCGLand.FullConsideration50C);
                                sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(LTCGLand.AquisitCost);
                                sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(LTCGLand.AquisitCostIndex);

                                // Cleared at the start of every property, so once the loop ends
                                // the table holds only the improvement rows of the last property
                                // that had any.
                                dtLTCG_Improve.Clear();
                                // B sums CostOfImpIndex over this property's improvement entries.
                                // For example, indexed costs of 50000 and 30000 give B = 80000,
                                // which is what row 8 of this column can receive below. Both sums
                                // restart at zero for each property.
                                double A = 0;
                                double B = 0;
                                if (LTCGLand.CostOfImprovements != null)
                                {
                                    if (LTCGLand.CostOfImprovements.CostOfImprovementsDtls != null)
                                    {
                                        foreach (var ltcgImprove in LTCGLand.CostOfImprovements.CostOfImprovementsDtls)
                                        {
                                            // One row per improvement entry. Description comes
                                            // from the tag of row 8 in column 3, Col1 is the
                                            // 1-based property number, and Col2 to Col4 hold the
                                            // cost, date and indexed cost.
                                            var row = dtLTCG_Improve.NewRow();
                                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            row["AY"] = TPITRMod1.strAY;
                                            row["Description"] = sprLTCGLand_Sheet1.Cells[8, 3].Tag;
                                            // Turns the sheet column back into a 1-based property
                                            // number. Column 4 gives 1 and column 6 gives 3, which
                                            // links each detail row to its column.
                                            row["Col1"] = checked(i - 3);
                                            row["Col2"] = ltcgImprove.ImproveCost;
                                            A += ltcgImprove.ImproveCost;
                                            row["Col3"] = ltcgImprove.ImproveDate;
                                            row["Col4"] = ltcgImprove.CostOfImpIndex;
                                            B += ltcgImprove.CostOfImpIndex;
                                            row["ITRType"] = "ITR-7";
                                            dtLTCG_Improve.Rows.Add(row);
                                        }
                                    }

                                    // Row 16 of this column only receives the sale date further
                                    // down in this iteration, so this test reads whatever text the
                                    // column held before this property was written. Either way,
                                    // row 8 receives the summed indexed improvement cost B when
                                    // that text parses as a date.
                                    if (Information.IsDate(sprLTCGLand_Sheet1.Cells[16, i].Text))
                                    {
                                        if (DateTime.Compare(Conversions.ToDate(sprLTCGLand_Sheet1.Cells[17, i].Text), Conversions.ToDate("23/07/2024")) >= 0)
                                        {
                                            sprLTCGLand_Sheet1.Cells[8, i].Value = B;
                                        }
                                        else
                                        {
                                            sprLTCGLand_Sheet1.Cells[8, i].Value = B;
                                        }
                                    }
                                }

                                // Rows 9 to 11 take the transfer expenses, total deductions and
                                // balance exactly as supplied. Nothing is recomputed from the
                                // cells above.
                                sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(LTCGLand.ExpOnTrans);
                                sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(LTCGLand.TotalDedn);
                                sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(LTCGLand.Balance);

                                // Dates are written only when Information.IsDate accepts them, and
                                // they are reformatted as dd/MM/yyyy. For example, a value for 15
                                // March 2024 becomes "15/03/2024". A value that does not parse
                                // leaves the existing cell text untouched.
                                if (Information.IsDate(LTCGLand.DateofPurchase))
                                {
                                    sprLTCGLand_Sheet1.Cells[15, i].Text = Strings.Format(Conversions.ToDate(LTCGLand.DateofPurchase), "dd/MM/yyyy");
                                }
                                if (Information.IsDate(LTCGLand.DateofSale))
                                {
                                    sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(LTCGLand.DateofSale), "dd/MM/yyyy");
                                }

                                // Without an ExemptionOrDednUs54 object, row 12 of this column
                                // keeps its previous value and cell type, and no deduction rows
                                // are added.
                                if (LTCGLand.ExemptionOrDednUs54 != null)
                                {
                                    if (LTCGLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                                    {
                                        foreach (var exmpt in LTCGLand.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                        {
                                            // dtLTCG_LandDed is not cleared in this method, so
                                            // deduction rows for every property append to whatever
                                            // it already holds. Col1 ties each row to its property
                                            // number.
                                            var row = dtLTCG_LandDed.NewRow();
                                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            row["AY"] = TPITRMod1.strAY;
                                            row["Description"] = sprLTCGLand_Sheet1.Cells[12, i].Tag;
                                            row["Col1"] = checked(i - 3);
                                            row["Col2"] = exmpt.ExemptionSecCode;
                                            row["Col3"] = exmpt.ExemptionAmount;
                                            row["ITRType"] = "ITR-7";
                                            dtLTCG_LandDed.Rows.Add(row);
                                        }
                                    }

                                    // Row 12 becomes a button cell. With a zero grand total the
                                    // caption reads "Details"; otherwise the caption is the total
                                    // itself, so 250000 gives a button labelled "250000" over a
                                    // cell value of 250000.
                                    var ct = new ButtonCellType();
                                    if (Conversion.Val(LTCGLand.ExemptionOrDednUs54.ExemptionGrandTotal) == 0)
                                    {
                                        ct.Text = "Details";
                                    }
                                    else
                                    {
                                        ct.Text = Conversions.ToString(Conversion.Val(LTCGLand.ExemptionOrDednUs54.ExemptionGrandTotal));
                                    }
                                    // The numeric total goes into Value, not Text, so code reading
                                    // this cell gets a double rather than the caption.
                                    sprLTCGLand_Sheet1.Cells[12, i].Value = Conversion.Val(LTCGLand.ExemptionOrDednUs54.ExemptionGrandTotal);
                                    sprLTCGLand_Sheet1.Cells[12, i].CellType = ct;
                                }

                                // Row 13 holds the capital gain for this property as supplied in
                                // the JSON.
                                sprLTCGLand_Sheet1.Cells[13, i].Text = Conversions.ToString(LTCGLand.CapgainonAssets);

                                // Buyer details for the property become rows of dtLTCG_Land. That
                                // table is not cleared here, so rows from all properties
                                // accumulate in it.
                                if (LTCGLand.TrnsfImmblPrprty != null)
                                {
                                    if (LTCGLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls != null)
                                    {
                                        foreach (var trnsfImm in LTCGLand.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)
                                        {
                                            var row = dtLTCG_Land.NewRow();
                                            row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                            row["AY"] = TPITRMod1.strAY;
                                            // The tag of row 14 in this property's column serves
                                            // as the description, unlike the improvement rows,
                                            // which read column 3.
                                            row["Description"] = sprLTCGLand_Sheet1.Cells[14, i].Tag;
                                            row["Col1"] = checked(i - 3);
                                            row["Col2"] = trnsfImm.NameOfBuyer;
                                            row["Col3"] = trnsfImm.PANofBuyer;
                                            row["Col4"] = trnsfImm.AaadhaarOfBuyer;
                                            row["Col5"] = trnsfImm.PercentageShare;
                                            row["Col6"] = trnsfImm.Amount;
                                            row["Col7"] = trnsfImm.AddressOfProperty;
                                            row["Col8"] = trnsfImm.PinCode;
                                            // The state code is passed through
                                            // TPITRMod1.DecodeState before storing, so Col9 holds
                                            // that method's result rather than the raw code.
                                            row["Col9"] = TPITRMod1.DecodeState(trnsfImm.StateCode);
                                            row["ITRType"] = "ITR-7";
                                            dtLTCG_Land.Rows.Add(row);
                                        }
                                    }
                                }

                                // Moves to the next property column. In a checked block an
                                // overflow throws OverflowException instead of wrapping the index.
                                checked
                                {
                                    int a = i + 1;
                                    i = a;
                                }
                            }
                        }

                        // Conversion.Val turns each total into a double before it is shown, so the
                        // boxes show the plain number. For example, 1250000 is shown as "1250000".
                        txtTotalLTCGImmblPrprty.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprty));
                        txtTotLTCGBF23July.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyBE));
                        txtTotLTCGAF23July.Text = Conversions.ToString(Conversion.Val(ITR7.ScheduleCG.LongTermCapGain.SaleofLandBuild.TotalLTCGImmblPrprtyAE));
                        // Calls the land sheet's change handler directly with null sender and
                        // arguments. Its logic then runs once on the freshly imported cells even
                        // though no user edit raised the event.
                        sprLTCGLand_Change(null, null);
                    }

                    // Rows 1 to 5 of the LTCG sheet. The _BE object fills column 4 and the
                    // unsuffixed object fills column 5.
                    if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE != null)
                        {
                            sprLTCG_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration);
                            sprLTCG_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.NetWorthOfDivision);
                            sprLTCG_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.SlumpBalance);
                            sprLTCG_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.DeductionUnderSec54);
                            sprLTCG_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.CapgainonAssets_BE);

                            // The FullConsideration test decides whether a detail row is added,
                            // even though the row itself stores only the two FMV figures.
                            dtLTCG_2a.Clear();
                            if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FullConsideration != null)
                            {
                                var row2a = dtLTCG_2a.NewRow();
                                row2a["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row2a["AY"] = TPITRMod1.strAY;
                                row2a["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                                // Col1 and Col2 hold FMV11UAEii and FMV11UAEiii. Description is
                                // the tag of row 1 in column 2.
                                row2a["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEii;
                                row2a["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg_BE.FMV11UAEiii;
                                row2a["ITRType"] = "ITR-7";
                                dtLTCG_2a.Rows.Add(row2a);
                            }
                        }

                        if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg != null)
                        {
                            sprLTCG_Sheet1.Cells[1, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration);
                            sprLTCG_Sheet1.Cells[2, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.NetWorthOfDivision);
                            sprLTCG_Sheet1.Cells[3, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.SlumpBalance);
                            sprLTCG_Sheet1.Cells[4, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.DeductionUnderSec54);
                            sprLTCG_Sheet1.Cells[5, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.CapgainonAssets);

                            // The table is cleared again here, so when both objects are present
                            // only the row from this unsuffixed object survives. With only the _BE
                            // object, its row is kept.
                            dtLTCG_2a.Clear();
                            if (ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FullConsideration != null)
                            {
                                var row2a = dtLTCG_2a.NewRow();
                                row2a["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row2a["AY"] = TPITRMod1.strAY;
                                row2a["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                                row2a["Col1"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEii;
                                row2a["Col2"] = ITR7.ScheduleCG.LongTermCapGain.SlumpSaleInLtcgDtls.SlumpSaleInLtcg.FMV11UAEiii;
                                row2a["ITRType"] = "ITR-7";
                                dtLTCG_2a.Rows.Add(row2a);
                            }
                        }
                    }

                    // Rows 7 and 9 to 13, column 4 only. When DeductSec48 is null, rows 9 to 12
                    // keep their earlier contents while row 13 still receives BalanceCG.
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr != null)
                    {
                        sprLTCG_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48 != null)
                        {
                            sprLTCG_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                    }

                    // Rows 17 to 30. The _BE object fills the full set of rows in column 4,
                    // covering indexed and unindexed costs, the excess-deduction figures and the
                    // three tax amounts. The unsuffixed object fills only rows 17, 20, 22 to 24
                    // and 26 in column 5.
                    if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE != null)
                        {
                            sprLTCG_Sheet1.Cells[17, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.FullConsideration);
                            // Apart from FullConsideration, each _BE figure, including
                            // CapgainonAssets and the tax rows 26 to 30, is written only when
                            // DeductSec48 is present.
                            if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48 != null)
                            {
                                sprLTCG_Sheet1.Cells[19, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCostIndexed);
                                sprLTCG_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCostIndexed);
                                sprLTCG_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDedn);
                                sprLTCG_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.DeductSec48.TotalDednForExcess);
                                sprLTCG_Sheet1.Cells[26, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssets);
                                sprLTCG_Sheet1.Cells[27, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.CapgainonAssetsForExcess);
                                sprLTCG_Sheet1.Cells[28, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121P_10);
                                sprLTCG_Sheet1.Cells[29, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.Tax_S1121_20);
                                sprLTCG_Sheet1.Cells[30, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls_BE.ExcessTax);
                            }
                        }

                        if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls != null)
                        {
                            sprLTCG_Sheet1.Cells[17, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                            if (ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48 != null)
                            {
                                sprLTCG_Sheet1.Cells[20, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[22, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[23, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[24, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                            }
                            // Unlike the _BE branch, the balance for column 5 is written even when
                            // DeductSec48 is null.
                            sprLTCG_Sheet1.Cells[26, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                        }
                    }

                    // Here the BE and AE gains become two rows (33 and 34) of column 4, not two
                    // columns.
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A != null)
                    {
                        sprLTCG_Sheet1.Cells[33, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                        sprLTCG_Sheet1.Cells[34, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                    }

                    // Rows 36 to 39 of column 4 take the balance and the without-benefit amounts,
                    // again split into BE and AE rows.
                    if (ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48 != null)
                    {
                        sprLTCG_Sheet1.Cells[36, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                        sprLTCG_Sheet1.Cells[37, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBEListDb);
                        sprLTCG_Sheet1.Cells[38, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferBE);
                        sprLTCG_Sheet1.Cells[39, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRIProvisoSec48.LTCGWithoutBenefitTransferAE);
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115 != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls != null)
                        {
                            // Each list entry writes to the same fixed cells, rows 40 to 53 in
                            // columns 4 and 5. With several entries, only the last one's values
                            // remain visible.
                            foreach (var ltcgSection in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)
                            {
                                // The section code is copied into both columns so each side shows
                                // which section its figures belong to.
                                sprLTCG_Sheet1.Cells[40, col].Text = ltcgSection.SectionCode;
                                sprLTCG_Sheet1.Cells[40, 5].Text = ltcgSection.SectionCode;

                                sprLTCG_Sheet1.Cells[42, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[43, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[44, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[45, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[46, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.FullConsideration);

                                // Rows 48 to 51 are written only when this side has a DeductSec48
                                // object; otherwise they keep whatever text was there before.
                                if (ltcgSection.NRIOnSec112and115Dtls_BE.DeductSec48 != null)
                                {
                                    sprLTCG_Sheet1.Cells[48, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.DeductSec48.TotalDedn);
                                }
                                sprLTCG_Sheet1.Cells[53, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_BE.BalanceCG);

                                sprLTCG_Sheet1.Cells[42, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.FullValueConsdRecvUnqshr);
                                sprLTCG_Sheet1.Cells[43, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.FairMrktValueUnqshr);
                                sprLTCG_Sheet1.Cells[44, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.FullValueConsdSec50CA);
                                sprLTCG_Sheet1.Cells[45, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.FullValueConsdOthUnqshr);
                                sprLTCG_Sheet1.Cells[46, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.FullConsideration);
                                if (ltcgSection.NRIOnSec112and115Dtls_AE.DeductSec48 != null)
                                {
                                    sprLTCG_Sheet1.Cells[48, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, 5].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.DeductSec48.TotalDedn);
                                }
                                // The AE balance is written only when present, so a null leaves
                                // row 54 as it was.
                                if (ltcgSection.NRIOnSec112and115Dtls_AE.BalanceCG != null)
                                {
                                    sprLTCG_Sheet1.Cells[54, col].Text = Conversions.ToString(ltcgSection.NRIOnSec112and115Dtls_AE.BalanceCG);
                                }
                            }
                        }
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115 != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls != null)
                        {
                            // Shares rows 40 to 51 of column 4 with the loop above, so a matching
                            // entry here overwrites what that loop wrote to those rows.
                            foreach (var ltcgSection in ITR7.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec115ADDtls)
                            {
                                // Only entries whose SectionCode exactly equals "5ADiii" are
                                // taken. The comparison is a binary, case-sensitive one, and every
                                // other entry is skipped.
                                if (Operators.CompareString(ltcgSection.SectionCode, "5ADiii", false) == 0)
                                {
                                    sprLTCG_Sheet1.Cells[40, col].Text = ltcgSection.SectionCode;
                                    sprLTCG_Sheet1.Cells[40, 5].Text = ltcgSection.SectionCode;

                                    sprLTCG_Sheet1.Cells[42, col].Text = Conversions.ToString(ltcgSection.FullValueConsdRecvUnqshr);
                                    sprLTCG_Sheet1.Cells[43, col].Text = Conversions.ToString(ltcgSection.FairMrktValueUnqshr);
                                    sprLTCG_Sheet1.Cells[44, col].Text = Conversions.ToString(ltcgSection.FullValueConsdSec50CA);
                                    sprLTCG_Sheet1.Cells[45, col].Text = Conversions.ToString(ltcgSection.FullValueConsdOthUnqshr);
                                    sprLTCG_Sheet1.Cells[46, col].Text = Conversions.ToString(ltcgSection.FullConsideration);

                                    sprLTCG_Sheet1.Cells[48, col].Text = Conversions.ToString(ltcgSection.DeductSec48.AquisitCost);
                                    sprLTCG_Sheet1.Cells[49, col].Text = Conversions.ToString(ltcgSection.DeductSec48.ImproveCost);
                                    sprLTCG_Sheet1.Cells[50, col].Text = Conversions.ToString(ltcgSection.DeductSec48.ExpOnTrans);
                                    sprLTCG_Sheet1.Cells[51, col].Text = Conversions.ToString(ltcgSection.DeductSec48.TotalDedn);
                                    // BalanceCG goes into Value rather than Text, so row 55 keeps
                                    // the raw value instead of its string form.
                                    sprLTCG_Sheet1.Cells[55, col].Value = ltcgSection.BalanceCG;
                                }
                            }
                        }
                    }

                    // Rows 57 to 59 of column 4 take the total amount and its BE and AE split.
                    if (ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A != null)
                    {
                        sprLTCG_Sheet1.Cells[57, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.NRISaleOfEquityShareUs112AAmt);
                        sprLTCG_Sheet1.Cells[58, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferBE);
                        sprLTCG_Sheet1.Cells[59, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssetsTransferAE);
                    }

                    // Rows 62 to 74. The _BE object fills column 4 and the unsuffixed object fills
                    // column 5 with the same row layout.
                    if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE != null)
                        {
                            sprLTCG_Sheet1.Cells[62, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[63, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[64, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[65, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[66, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.FullConsideration);

                            // Rows 68 to 71 hold the acquisition, improvement, transfer expense
                            // and total deduction figures. They are written only when DeductSec48
                            // exists.
                            if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48 != null)
                            {
                                sprLTCG_Sheet1.Cells[68, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[69, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[70, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[71, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.DeductSec48.TotalDedn);
                            }

                            sprLTCG_Sheet1.Cells[72, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.BalanceCG);

                            if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54 != null)
                            {
                                if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                                {
                                    // Exemption entries become rows of dtLTCG_10dDed holding the
                                    // section code and amount. The table is not cleared in this
                                    // method, so rows from this block and from the unsuffixed
                                    // block below both append to it.
                                    foreach (var exmpt in ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        var row = dtLTCG_10dDed.NewRow();
                                        row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        row["AY"] = TPITRMod1.strAY;
                                        row["Description"] = sprLTCG_Sheet1.Cells[73, 3].Tag;
                                        row["Col1"] = exmpt.ExemptionSecCode;
                                        row["Col2"] = exmpt.ExemptionAmount;
                                        row["ITRType"] = "ITR-7";
                                        dtLTCG_10dDed.Rows.Add(row);
                                    }
                                }
                                // Row 73 shows the grand total as text. It is written whenever the
                                // exemption object exists, even if its detail list is null.
                                sprLTCG_Sheet1.Cells[73, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }

                            sprLTCG_Sheet1.Cells[74, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA_BE.CapgainonAssets);
                        }

                        if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA != null)
                        {
                            sprLTCG_Sheet1.Cells[62, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[63, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[64, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[65, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[66, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.FullConsideration);

                            if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48 != null)
                            {
                                sprLTCG_Sheet1.Cells[68, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[69, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[70, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[71, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.DeductSec48.TotalDedn);
                            }

                            sprLTCG_Sheet1.Cells[72, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.BalanceCG);

                            if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54 != null)
                            {
                                if (ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls != null)
                                {
                                    // Same row layout as the _BE exemptions, with the same row-73
                                    // description tag. Nothing in the row records which side it
                                    // came from.
                                    foreach (var exmpt in ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)
                                    {
                                        var row = dtLTCG_10dDed.NewRow();
                                        row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        row["AY"] = TPITRMod1.strAY;
                                        row["Description"] = sprLTCG_Sheet1.Cells[73, 3].Tag;
                                        row["Col1"] = exmpt.ExemptionSecCode;
                                        row["Col2"] = exmpt.ExemptionAmount;
                                        row["ITRType"] = "ITR-7";
                                        dtLTCG_10dDed.Rows.Add(row);
                                    }
                                }
                                sprLTCG_Sheet1.Cells[73, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                            }

                            sprLTCG_Sheet1.Cells[74, 5].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.SaleofAssetNADtls.SaleofAssetNA.CapgainonAssets);
                        }
                    }

                    // Only the exact strings "Y" and "No" are recognised, and they map to "Yes"
                    // and "No". Any other value, including null, which the VB string comparison
                    // treats as empty, blanks row 75.
                    if (Operators.CompareString(ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag, "Y", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[75, col].Text = "Yes";
                    }
                    else if (Operators.CompareString(ITR7.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag, "No", false) == 0)
                    {
                        sprLTCG_Sheet1.Cells[75, col].Text = "No";
                    }
                    else
                    {
                        sprLTCG_Sheet1.Cells[75, col].Text = "";
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls != null)
                        {
                            // Splits the unutilised amounts by the DateofWithdrawalBE flag. For
                            // example, entries of 100000 flagged "Y" and 40000 flagged otherwise
                            // give 100000 in row 76 column 4 and 40000 in column 5.
                            double totalUnutilizedAFY23July = 0;
                            double totalUnutilizedBE23July = 0;

                            foreach (var UnutilizedCg in ITR7.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)
                            {
                                var row = dtLTCG_DeemedInc.NewRow();
                                row["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                row["AY"] = TPITRMod1.strAY;
                                // The description here comes from row 76 of the current column's
                                // tag, not from column 3 as in the other detail tables.
                                row["Description"] = sprLTCG_Sheet1.Cells[76, col].Tag;
                                row["Col1"] = UnutilizedCg.PrvYrInWhichAsstTrnsfrd;
                                row["Col2"] = UnutilizedCg.SectionClmd;
                                row["Col3"] = UnutilizedCg.YrInWhichAssetAcq;
                                row["Col4"] = UnutilizedCg.AmtUtilized;
                                row["Col5"] = UnutilizedCg.AmtUnutilized;
                                // IIf evaluates both branches and returns an object.
                                // GetObjectValue unwraps it so a plain "Yes" or "No" string goes
                                // into Col6.
                                row["Col6"] = RuntimeHelpers.GetObjectValue(Interaction.IIf(Operators.CompareString(UnutilizedCg.DateofWithdrawalBE, "Y", false) == 0, "Yes", "No"));

                                if (Operators.CompareString(UnutilizedCg.DateofWithdrawalBE, "Y", false) == 0)
                                {
                                    // Conversion.Val turns the amount into a double, and an amount
                                    // with no leading numeric part adds 0 to the total.
                                    totalUnutilizedBE23July += Conversion.Val(UnutilizedCg.AmtUnutilized);
                                }
                                else
                                {
                                    totalUnutilizedAFY23July += Conversion.Val(UnutilizedCg.AmtUnutilized);
                                }

                                row["ITRType"] = "ITR-7";
                                dtLTCG_DeemedInc.Rows.Add(row);
                            }

                            // Assigned as Value, so the totals stay numeric doubles in the cells.
                            sprLTCG_Sheet1.Cells[76, col].Value = totalUnutilizedBE23July;
                            sprLTCG_Sheet1.Cells[76, 5].Value = totalUnutilizedAFY23July;
                        }
                    }

                    // Rows 77 to 88 are written whenever LongTermCapGain exists, with no null
                    // checks of their own. The figures cover the deemed amounts, their totals and
                    // the pass-through income split.
                    sprLTCG_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[78, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferBE);
                    sprLTCG_Sheet1.Cells[79, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.AmtDeemedLtcgTransferAE);

                    sprLTCG_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferBE);
                    sprLTCG_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcgTransferAE);

                    sprLTCG_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
                    sprLTCG_Sheet1.Cells[85, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A12_5Per);
                    sprLTCG_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                    sprLTCG_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG12_5Per);
                    sprLTCG_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);

                    if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA != null)
                    {
                        if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls != null)
                        {
                            // j is a form-level row cursor for sprDeduct9_Sheet1, reset so the
                            // DTAA entries start at row 0.
                            j = 0;
                            foreach (var NRIDTAA in ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)
                            {
                                // Adds one row whenever the list's total entry count is at least
                                // RowCount minus one. The test uses Count, not the cursor j.
                                if (ITR7.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= checked(sprDeduct9_Sheet1.RowCount - 1))
                                {
                                    var vb = sprDeduct9_Sheet1;
                                    vb.RowCount = checked(vb.RowCount + 1);
                                }

                                sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(NRIDTAA.DTAAamt);
                                sprDeduct9_Sheet1.Cells[j, 1].Text = NRIDTAA.ItemNoincl;
                                // Column 2 shows the name and code joined by "-", and column 3
                                // repeats the code alone.
                                sprDeduct9_Sheet1.Cells[j, 2].Text = NRIDTAA.CountryName + "-" + NRIDTAA.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 3].Text = NRIDTAA.CountryCodeExcludingIndia;
                                sprDeduct9_Sheet1.Cells[j, 4].Text = NRIDTAA.DTAAarticle;
                                sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(NRIDTAA.RateAsPerTreaty);
                                // Only "Y" shows as "Yes"; every other flag, including null, shows
                                // as "No".
                                sprDeduct9_Sheet1.Cells[j, 6].Text = Conversions.ToString(Interaction.IIf(Operators.CompareString(NRIDTAA.TaxRescertifiedFlag, "Y", false) == 0, "Yes", "No"));
                                sprDeduct9_Sheet1.Cells[j, 7].Text = NRIDTAA.SecITAct;
                                sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(NRIDTAA.RateAsPerITAct);
                                sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(NRIDTAA.ApplicableRate);

                                // Advances to the next DTAA row under overflow checking.
                                checked
                                {
                                    int next = j + 1;
                                    j = next;
                                }
                            }
                        }

                        // Both DTAA totals are set whenever NRICgDTAA exists, even if its detail
                        // list is null.
                        txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                        txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    }

                    if (ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares != null)
                    {
                        // Rows are chosen by the Rate code: "LTL10" goes to row 91 and "LTL12_5"
                        // goes to row 92. Other codes are ignored, and a repeated code overwrites
                        // the earlier amount.
                        foreach (var CGBuyBackLossDtls in ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.CapitalLossBuyBackSharesDtls)
                        {
                            if (Operators.CompareString(CGBuyBackLossDtls.Rate, "LTL10", false) == 0)
                            {
                                sprLTCG_Sheet1.Cells[91, col].Value = CGBuyBackLossDtls.Amount;
                            }
                            if (Operators.CompareString(CGBuyBackLossDtls.Rate, "LTL12_5", false) == 0)
                            {
                                sprLTCG_Sheet1.Cells[92, col].Value = CGBuyBackLossDtls.Amount;
                            }
                        }
                        // The total loss in row 90 comes straight from the JSON, not from the
                        // amounts summed above.
                        sprLTCG_Sheet1.Cells[90, col].Value = ITR7.ScheduleCG.LongTermCapGain.CapitalLossBuyBackShares.TotalCapitalLossBuyBackShares;
                    }

                    // Written whenever LongTermCapGain exists, regardless of which subsections
                    // were present.
                    txtTotalLTCG.Text = Conversions.ToString(ITR7.ScheduleCG.LongTermCapGain.TotalLTCG);
                }

                // These three totals depend only on ScheduleCG, so they are set even when
                // LongTermCapGain is null.
                txtTotalCG.Text = Conversions.ToString(ITR7.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR7.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR7.ScheduleCG.IncChargeableHeadCapGain);

                // Called last, after every sheet, text box and table has been filled, so the
                // handler sees the complete imported state.
                btnLTCG9_Click(null, null);
            }
        }
    }
}
