/*
 * Loads the long-term capital gain section of an ITR5 return object into the form. Single values
 * go into spreadsheet cells and text boxes. Repeating detail lists (improvement costs, exemptions,
 * buyer records, unutilized gains) become rows in data tables, each stamped with
 * TPITRMod1.intAssesseeNo, TPITRMod1.strAY and the literal "ITR-5". Land sales get one
 * sprLTCGLand_Sheet1 column per entry, counted by the class field i from column 4 onward; every
 * other section writes to the fixed column 4 of sprLTCG_Sheet1. Once everything is filled, the
 * method calls the sprDeduct9 change handler and the btnLTCG9 click handler directly, so their
 * logic runs over the imported values.
 */
using Microsoft.VisualBasic;
using Microsoft.VisualBasic.CompilerServices;
using System.Windows.Forms;

namespace ElveTra {
    public partial class frmITR5_24 : System.Windows.Forms.Form {
        /// <summary>
        /// ITR5 is taken by ref but never reassigned here, and nothing is returned; all results go
        /// to controls and tables. Each optional branch is tested with Information.IsNothing before
        /// it is read. A missing branch leaves its cells and tables exactly as they were, rather
        /// than clearing them.
        /// </summary>
        private void ImportLongTermCapGain(ref BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json ITR5) {
            // col holds 4 for the whole method and is the only data column written in
            // sprLTCG_Sheet1. Description tags are read from label columns 3 and 2 of that sheet,
            // or from column col itself for row 102.
            int col = 4;
            // If ScheduleCG is absent, nothing at all is written: no cells, no totals, and neither
            // handler call at the end runs.
            if (!Information.IsNothing(ITR5.ScheduleCG)) {
                if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain)) {
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls)) {
                        // i is a class-level field, not a local, so its final value survives the
                        // call. It restarts at 4 so the first land entry fills column 4 and each
                        // later entry the next column. Col1 = i - 3 turns this into a 1-based
                        // entry number: column 4 gives 1, column 5 gives 2. That number links each
                        // detail row below to its land entry.
                        i = 4;
                        // Only the improvement table is emptied before the loop, so its rows come
                        // solely from this import's land entries.
                        dtLTCG_Improve.Clear();
                        foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson land in ITR5.ScheduleCG.LongTermCapGain.SaleofLandBuild.SaleofLandBuildDtls) {
                            // The sheet grows by exactly one column when the entry index reaches
                            // the current count. For example, with ColumnCount 6, the third entry
                            // (i = 6) raises it to 7 and then runs SprLandWidth on the sheet. The
                            // column is added before any cell in column i is touched.
                            if (i >= sprLTCGLand_Sheet1.ColumnCount) {
                                sprLTCGLand_Sheet1.ColumnCount += 1;
                                TPITRMod1.SprLandWidth(sprLTCGLand_Sheet1);
                            }
                            // Rows 2–4 and 6–12 receive this entry's values as text via
                            // Conversions.ToString. Row 5 is not written by this import.
                            sprLTCGLand_Sheet1.Cells[2, i].Text = Conversions.ToString(land.FullConsideration);
                            sprLTCGLand_Sheet1.Cells[3, i].Text = Conversions.ToString(land.PropertyValuation);
                            sprLTCGLand_Sheet1.Cells[4, i].Text = Conversions.ToString(land.FullConsideration50C);
                            sprLTCGLand_Sheet1.Cells[6, i].Text = Conversions.ToString(land.Reduction48iii);
                            sprLTCGLand_Sheet1.Cells[7, i].Text = Conversions.ToString(land.AquisitCost);
                            sprLTCGLand_Sheet1.Cells[8, i].Text = Conversions.ToString(land.AquisitCostIndex);
                            sprLTCGLand_Sheet1.Cells[9, i].Text = Conversions.ToString(land.ImproveCost);
                            // Each improvement becomes a dtLTCG_Improve row instead of a cell
                            // value. All such rows share the Tag of the label cell at row 9,
                            // column 3, and carry Col1 = i - 3 to identify the land entry. Entries
                            // without CostOfImprovements or its detail list add no rows.
                            if (!Information.IsNothing(land.CostOfImprovements) && !Information.IsNothing(land.CostOfImprovements.CostOfImprovementsDtls)) {
                                System.Data.DataRow row0;
                                foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.LongTermCapGainJson.SaleofLandBuildJson.SaleofLandBuildDtlsJson.CostOfImprovementsJson.CostOfImprovementsDtlsJson improve in land.CostOfImprovements.CostOfImprovementsDtls) {
                                    row0 = dtLTCG_Improve.NewRow();
                                    row0["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row0["AY"] = TPITRMod1.strAY;
                                    row0["Description"] = sprLTCGLand_Sheet1.Cells[9, 3].Tag;
                                    row0["Col1"] = i - 3;
                                    row0["Col2"] = improve.ImproveCost;
                                    row0["Col3"] = improve.ImproveDate;
                                    row0["Col4"] = improve.CostOfImpIndex;
                                    row0["ITRType"] = "ITR-5";
                                    dtLTCG_Improve.Rows.Add(row0);
                                }
                            }
                            sprLTCGLand_Sheet1.Cells[10, i].Text = Conversions.ToString(land.ExpOnTrans);
                            sprLTCGLand_Sheet1.Cells[11, i].Text = Conversions.ToString(land.TotalDedn);
                            sprLTCGLand_Sheet1.Cells[12, i].Text = Conversions.ToString(land.Balance);
                            // IsDate is checked before ToDate, so a purchase date that does not
                            // parse leaves row 16 untouched instead of raising a conversion error.
                            // A parsed value is shown with the dd/MM/yyyy pattern: two-digit day
                            // and month, four-digit year.
                            if (Information.IsDate(land.DateofPurchase)) {
                                sprLTCGLand_Sheet1.Cells[16, i].Text = Strings.Format(Conversions.ToDate(land.DateofPurchase), "dd/MM/yyyy");
                            }
                            // The sale date follows the same rule as the purchase date, writing to
                            // row 17.
                            if (Information.IsDate(land.DateofSale)) {
                                sprLTCGLand_Sheet1.Cells[17, i].Text = Strings.Format(Conversions.ToDate(land.DateofSale), "dd/MM/yyyy");
                            }
                            // The row 13 button cell is created only when ExemptionOrDednUs54 is
                            // present; otherwise that cell keeps its existing type and value. The
                            // detail rows go to dtLTCG_LandDed, which this method does not clear,
                            // so they are appended to whatever it already holds.
                            if (!Information.IsNothing(land.ExemptionOrDednUs54)) {
                                if (!Information.IsNothing(land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)) {
                                    System.Data.DataRow rowDed;
                                    foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson exemption in land.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) {
                                        rowDed = dtLTCG_LandDed.NewRow();
                                        rowDed["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                        rowDed["AY"] = TPITRMod1.strAY;
                                        // Unlike the improvement rows, Description here comes from
                                        // this entry's own cell Tag at row 13, column i, not from
                                        // the label column 3.
                                        rowDed["Description"] = sprLTCGLand_Sheet1.Cells[13, i].Tag;
                                        rowDed["Col1"] = i - 3;
                                        rowDed["Col2"] = exemption.ExemptionSecCode;
                                        rowDed["Col3"] = exemption.ExemptionAmount;
                                        rowDed["ITRType"] = "ITR-5";
                                        dtLTCG_LandDed.Rows.Add(rowDed);
                                    }
                                }
                                FarPoint.Win.Spread.CellType.ButtonCellType buttonCell = new FarPoint.Win.Spread.CellType.ButtonCellType();
                                // Val turns the grand total into a double. If it is 0, including
                                // text Val cannot read as a number, the button reads "Details";
                                // otherwise it shows the number, e.g. a total of 250000 labels the
                                // button 250000. The cell Value is set to that same numeric result
                                // either way.
                                if (Conversion.Val(land.ExemptionOrDednUs54.ExemptionGrandTotal) == 0d) {
                                    buttonCell.Text = "Details";
                                } else {
                                    buttonCell.Text = Conversions.ToString(Conversion.Val(land.ExemptionOrDednUs54.ExemptionGrandTotal));
                                }
                                sprLTCGLand_Sheet1.Cells[13, i].Value = Conversion.Val(land.ExemptionOrDednUs54.ExemptionGrandTotal);
                                sprLTCGLand_Sheet1.Cells[13, i].CellType = buttonCell;
                            }
                            // The per-entry capital gain goes to row 14, between the exemption
                            // button in row 13 and the buyer details whose Tag is read from row
                            // 15.
                            sprLTCGLand_Sheet1.Cells[14, i].Text = Conversions.ToString(land.CapgainonAssets);
                            // Every buyer or transfer record becomes a dtLTCG_Land row with Col1 =
                            // i - 3. StateCode passes through TPITRMod1.DecodeState before storage
                            // instead of being stored as received.
                            if (!Information.IsNothing(land.TrnsfImmblPrprty) && !Information.IsNothing(land.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls)) {
                                System.Data.DataRow row1;
                                foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.TrnsfImmblPrprtyJson.TrnsfImmblPrprtyDtlsJson transfer in land.TrnsfImmblPrprty.TrnsfImmblPrprtyDtls) {
                                    row1 = dtLTCG_Land.NewRow();
                                    row1["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    row1["AY"] = TPITRMod1.strAY;
                                    row1["Description"] = sprLTCGLand_Sheet1.Cells[15, i].Tag;
                                    row1["Col1"] = i - 3;
                                    row1["Col2"] = transfer.NameOfBuyer;
                                    row1["Col3"] = transfer.PANofBuyer;
                                    row1["Col4"] = transfer.AaadhaarOfBuyer;
                                    row1["Col5"] = transfer.PercentageShare;
                                    row1["Col6"] = transfer.Amount;
                                    row1["Col7"] = transfer.AddressOfProperty;
                                    row1["Col8"] = transfer.PinCode;
                                    row1["Col9"] = TPITRMod1.DecodeState(transfer.StateCode);
                                    row1["ITRType"] = "ITR-5";
                                    dtLTCG_Land.Rows.Add(row1);
                                }
                            }
                            // Advanced once per land entry, so after the loop i is one past the
                            // last column used.
                            i++;
                        }
                    }
                    // From here on, every cell written in sprLTCG_Sheet1 is in column col (4);
                    // only the row changes per field.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg)) {
                        sprLTCG_Sheet1.Cells[1, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration);
                        sprLTCG_Sheet1.Cells[2, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.NetWorthOfDivision);
                        sprLTCG_Sheet1.Cells[3, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.SlumpBalance);
                        sprLTCG_Sheet1.Cells[4, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.DeductionUnderSec54);
                        sprLTCG_Sheet1.Cells[5, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.CapgainonAssets);
                        // dtLTCG_2a is cleared whenever the slump-sale block exists, then refilled
                        // with at most one row holding the two FMV values. That row is added only
                        // if FullConsideration is non-null; otherwise the table stays empty.
                        dtLTCG_2a.Clear();
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FullConsideration)) {
                            System.Data.DataRow rowLTCG_2a_11;
                            rowLTCG_2a_11 = dtLTCG_2a.NewRow();
                            rowLTCG_2a_11["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            rowLTCG_2a_11["AY"] = TPITRMod1.strAY;
                            rowLTCG_2a_11["Description"] = sprLTCG_Sheet1.Cells[1, 2].Tag;
                            rowLTCG_2a_11["Col1"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEii;
                            rowLTCG_2a_11["Col2"] = ITR5.ScheduleCG.LongTermCapGain.SlumpSaleInLtcg.FMV11UAEiii;
                            rowLTCG_2a_11["ITRType"] = "ITR-5";
                            dtLTCG_2a.Rows.Add(rowLTCG_2a_11);
                        }
                    }
                    // Row 8 is not written. Rows 9–13 are filled only when DeductSec48 exists, but
                    // the balance in row 14 is written either way.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr)) {
                        sprLTCG_Sheet1.Cells[7, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48)) {
                            sprLTCG_Sheet1.Cells[9, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[10, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[11, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[12, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[13, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[14, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofBondsDebntr.BalanceCG);
                    }
                    // Same layout as the bonds block, shifted to rows 18–25, with row 19 skipped.
                    // It requires both Proviso112Applicable and its dtls object.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls)) {
                        sprLTCG_Sheet1.Cells[18, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48)) {
                            sprLTCG_Sheet1.Cells[20, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[21, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[22, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[23, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[24, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[25, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.Proviso112Applicable.Proviso112Applicabledtls.BalanceCG);
                    }
                    // For this section only the capital gain figure is imported, into row 42.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A)) {
                        sprLTCG_Sheet1.Cells[42, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleOfEquityShareUs112A.CapgainonAssets);
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48)) {
                        sprLTCG_Sheet1.Cells[44, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRIProvisoSec48.BalanceCG);
                    }
                    // Every detail in the list writes to the same cells in column col, so with
                    // several entries the cells end up holding the last entry's values.
                    // SectionCode is assigned to Value rather than Text, unlike the other fields.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls)) {
                        foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ScheduleCGJson.LongTermCapGainJson.NRIOnSec112and115Json.NRIOnSec112and115DtlsJson nriDetail in ITR5.ScheduleCG.LongTermCapGain.NRIOnSec112and115.NRIOnSec112and115Dtls) {
                            sprLTCG_Sheet1.Cells[47, col].Value = nriDetail.SectionCode;
                            sprLTCG_Sheet1.Cells[49, col].Text = Conversions.ToString(nriDetail.FullValueConsdRecvUnqshr);
                            sprLTCG_Sheet1.Cells[50, col].Text = Conversions.ToString(nriDetail.FairMrktValueUnqshr);
                            sprLTCG_Sheet1.Cells[51, col].Text = Conversions.ToString(nriDetail.FullValueConsdSec50CA);
                            sprLTCG_Sheet1.Cells[52, col].Text = Conversions.ToString(nriDetail.FullValueConsdOthUnqshr);
                            sprLTCG_Sheet1.Cells[53, col].Text = Conversions.ToString(nriDetail.FullConsideration);
                            if (!Information.IsNothing(nriDetail.DeductSec48)) {
                                sprLTCG_Sheet1.Cells[55, col].Text = Conversions.ToString(nriDetail.DeductSec48.Reduction48iii);
                                sprLTCG_Sheet1.Cells[56, col].Text = Conversions.ToString(nriDetail.DeductSec48.AquisitCost);
                                sprLTCG_Sheet1.Cells[57, col].Text = Conversions.ToString(nriDetail.DeductSec48.ImproveCost);
                                sprLTCG_Sheet1.Cells[58, col].Text = Conversions.ToString(nriDetail.DeductSec48.ExpOnTrans);
                                sprLTCG_Sheet1.Cells[59, col].Text = Conversions.ToString(nriDetail.DeductSec48.TotalDedn);
                            }
                            sprLTCG_Sheet1.Cells[60, col].Text = Conversions.ToString(nriDetail.BalanceCG);
                        }
                    }
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A)) {
                        sprLTCG_Sheet1.Cells[77, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.NRISaleOfEquityShareUs112A.CapgainonAssets);
                    }
                    // Rows 80–93 hold this section. Rows 86–90 depend on DeductSec48, and row 92
                    // depends on ExemptionOrDednUs54; rows 80–84, 91 and 93 are written whenever
                    // SaleofAssetNA exists.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA)) {
                        sprLTCG_Sheet1.Cells[80, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdRecvUnqshr);
                        sprLTCG_Sheet1.Cells[81, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FairMrktValueUnqshr);
                        sprLTCG_Sheet1.Cells[82, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdSec50CA);
                        sprLTCG_Sheet1.Cells[83, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullValueConsdOthUnqshr);
                        sprLTCG_Sheet1.Cells[84, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.FullConsideration);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48)) {
                            sprLTCG_Sheet1.Cells[86, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.Reduction48iii);
                            sprLTCG_Sheet1.Cells[87, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.AquisitCost);
                            sprLTCG_Sheet1.Cells[88, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ImproveCost);
                            sprLTCG_Sheet1.Cells[89, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.ExpOnTrans);
                            sprLTCG_Sheet1.Cells[90, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.DeductSec48.TotalDedn);
                        }
                        sprLTCG_Sheet1.Cells[91, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.BalanceCG);
                        if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54)) {
                            if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls)) {
                                System.Data.DataRow dtLTCG_9dDed_35;
                                // These exemption rows carry no entry number, because this section
                                // has a single column. Section code and amount shift down to Col1
                                // and Col2, and Description is the Tag of label cell row 92,
                                // column 3.
                                foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.ExemptionOrDednUs54JSon.ExemptionOrDednUs54DtlsJson assetExemption in ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionOrDednUs54Dtls) {
                                    dtLTCG_9dDed_35 = dtLTCG_9dDed.NewRow();
                                    dtLTCG_9dDed_35["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                                    dtLTCG_9dDed_35["AY"] = TPITRMod1.strAY;
                                    dtLTCG_9dDed_35["Description"] = sprLTCG_Sheet1.Cells[92, 3].Tag;
                                    dtLTCG_9dDed_35["Col1"] = assetExemption.ExemptionSecCode;
                                    dtLTCG_9dDed_35["Col2"] = assetExemption.ExemptionAmount;
                                    dtLTCG_9dDed_35["ITRType"] = "ITR-5";
                                    dtLTCG_9dDed.Rows.Add(dtLTCG_9dDed_35);
                                }
                            }
                            sprLTCG_Sheet1.Cells[92, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.ExemptionOrDednUs54.ExemptionGrandTotal);
                        }
                        sprLTCG_Sheet1.Cells[93, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.SaleofAssetNA.CapgainonAssets);
                    }
                    // Only the exact strings "Y" and "No" produce display text. Any other value,
                    // null included, sets row 94 to an empty string.
                    switch (ITR5.ScheduleCG.LongTermCapGain.UnutilizedLtcgFlag) {
                        case "Y":
                            sprLTCG_Sheet1.Cells[94, col].Text = "Yes";
                            break;
                        case "No":
                            sprLTCG_Sheet1.Cells[94, col].Text = "No";
                            break;
                        default:
                            sprLTCG_Sheet1.Cells[94, col].Text = "";
                            break;
                    }
                    // Each previous-year detail becomes a dtLTCG_DeemedInc row. Description is the
                    // Tag of row 102 at column col; setting that cell's Text a few lines below
                    // does not change its Tag.
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls)) {
                        foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.UnutilizedCgJson.UnutilizedCgPrvYrDtlsJson unutilized in ITR5.ScheduleCG.LongTermCapGain.UnutilizedCg.UnutilizedCgPrvYrDtls) {
                            System.Data.DataRow row36;
                            row36 = dtLTCG_DeemedInc.NewRow();
                            row36["AssesseeNo"] = TPITRMod1.intAssesseeNo;
                            row36["AY"] = TPITRMod1.strAY;
                            row36["Description"] = sprLTCG_Sheet1.Cells[102, col].Tag;
                            row36["Col1"] = unutilized.PrvYrInWhichAsstTrnsfrd;
                            row36["Col2"] = unutilized.SectionClmd;
                            row36["Col3"] = unutilized.YrInWhichAssetAcq;
                            row36["Col4"] = unutilized.AmtUtilized;
                            row36["Col5"] = unutilized.AmtUnutilized;
                            row36["ITRType"] = "ITR-5";
                            dtLTCG_DeemedInc.Rows.Add(row36);
                        }
                    }
                    // These deemed-gain and pass-through figures have no null guard of their own;
                    // they are written whenever LongTermCapGain exists, even if unset on the
                    // object.
                    sprLTCG_Sheet1.Cells[96, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[97, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.AmtDeemedLtcg45iv);
                    sprLTCG_Sheet1.Cells[98, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtDeemedLtcg);
                    sprLTCG_Sheet1.Cells[99, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG);
                    sprLTCG_Sheet1.Cells[100, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCGUs112A);
                    sprLTCG_Sheet1.Cells[101, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG10Per);
                    sprLTCG_Sheet1.Cells[102, col].Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.PassThrIncNatureLTCG20Per);
                    if (!Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA) && !Information.IsNothing(ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls)) {
                        // j is a class-level field, reset so the DTAA rows fill sprDeduct9_Sheet1
                        // from row 0 downward.
                        j = 0;
                        foreach (BriteRex.API21.ITR5_24MainJson.ITRJson.ITR5Json.NRICgDTAAJson.NRIDTAADtlsJson dtaa in ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls) {
                            // The test uses the list's total Count, not j, and adds at most one
                            // row per pass. Example: Count 3 and RowCount 2 grow the sheet to 3,
                            // 4, then 5 across the three passes. Rows 0–2 are filled, and rows
                            // remain beyond the last filled one.
                            if (ITR5.ScheduleCG.LongTermCapGain.NRICgDTAA.NRIDTAADtls.Count >= sprDeduct9_Sheet1.RowCount - 1) {
                                sprDeduct9_Sheet1.RowCount += 1;
                            }
                            sprDeduct9_Sheet1.Cells[j, 0].Text = Conversions.ToString(dtaa.DTAAamt);
                            sprDeduct9_Sheet1.Cells[j, 1].Text = dtaa.ItemNoincl;
                            // Column 2 joins the name and code with a hyphen, while column 3 holds
                            // the code alone.
                            sprDeduct9_Sheet1.Cells[j, 2].Text = dtaa.CountryName + "-" + dtaa.CountryCode;
                            sprDeduct9_Sheet1.Cells[j, 3].Text = dtaa.CountryCode;
                            sprDeduct9_Sheet1.Cells[j, 4].Text = dtaa.DTAAarticle;
                            sprDeduct9_Sheet1.Cells[j, 5].Text = Conversions.ToString(dtaa.RateAsPerTreaty);
                            // Only "Y" shows "Yes"; every other value, null included, shows "No".
                            sprDeduct9_Sheet1.Cells[j, 6].Text = dtaa.TaxRescertifiedFlag == "Y" ? "Yes" : "No";
                            sprDeduct9_Sheet1.Cells[j, 7].Text = dtaa.SecITAct;
                            sprDeduct9_Sheet1.Cells[j, 8].Text = Conversions.ToString(dtaa.RateAsPerITAct);
                            sprDeduct9_Sheet1.Cells[j, 9].Text = Conversions.ToString(dtaa.ApplicableRate);
                            j++;
                        }
                    }
                    // These DTAA totals and the overall LTCG total go to text boxes, not sheet
                    // cells, and are set whenever LongTermCapGain exists.
                    txtLTCGNotChargeableTaxDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtNotTaxUsDTAALtcg);
                    txtLTCGSpecialRateIndiaDTAA.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalAmtTaxUsDTAALtcg);
                    txtTotalLTCG.Text = Conversions.ToString(ITR5.ScheduleCG.LongTermCapGain.TotalLTCG);
                }
                // These totals need only ScheduleCG, so they are set even when the LongTermCapGain
                // branch is absent.
                txtTotalCG.Text = Conversions.ToString(ITR5.ScheduleCG.SumOfCGIncm);
                txtCGC2.Text = Conversions.ToString(ITR5.ScheduleCG.IncmFromVDATrnsf);
                txtCGC3.Text = Conversions.ToString(ITR5.ScheduleCG.IncChargeableHeadCapGain);
                // Both handlers are called directly with null sender and event arguments, so they
                // must not read those parameters. They run last, after every sheet, text box and
                // table above has been filled.
                sprDeduct9_Change(null, null);
                btnLTCG9_Click(null, null);
            }
        }
    }
}
